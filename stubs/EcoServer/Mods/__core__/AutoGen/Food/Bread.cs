// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Bread")]
    [MaxStackSize(20)]
    [Weight(500)]
    public partial class BreadItem : FoodItem
    {
        public override LocString DisplayDescription    => Localizer.DoStr("Bread from the stand-in server.");

        public override float Calories                  => 600;
        public override Nutrients Nutrition             => new Nutrients() { Carbs = 12, Fat = 4, Protein = 6, Vitamins = 2};
    }
}
