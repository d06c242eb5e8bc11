// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Iron Pickaxe")]
    [Weight(1000)]
    public partial class IronPickaxeItem : PickaxeItem
    {
        public override float DurabilityRate            => DurabilityMax / 5000f;
    }
}
