// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Milk")]
    [Weight(10)]
    public partial class MilkItem : FoodItem
    {
        public override LocString DisplayDescription    => Localizer.DoStr("Milk from the stand-in server.");

        public override float Calories                  => 120;
        public override Nutrients Nutrition             => new Nutrients() { Carbs = 3, Fat = 7, Protein = 10, Vitamins = 0};
    }
}
