// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Basic Hat")]
    [Weight(100)]
    public partial class BasicHatItem : ClothingItem
    {
        public override LocString DisplayDescription { get { return Localizer.DoStr("A plain hat."); } }
        public override bool Starter            { get { return false ; } }
    }
}
