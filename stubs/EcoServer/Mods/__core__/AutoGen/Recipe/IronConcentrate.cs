// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    public partial class IronConcentrateRecipe : RecipeFamily
    {
        public IronConcentrateRecipe()
        {
            var products = new List<CraftingElement>
            {
                new CraftingElement<IronConcentrateItem>(1),
                new CraftingElement<TailingsItem>(1),
                new CraftingElement<WetTailingsItem>(1),
            };
        }
    }
}
