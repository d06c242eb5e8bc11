// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Stone Axe")]
    [Weight(1000)]
    public partial class StoneAxeItem : AxeItem
    {
        public override float DurabilityRate            => DurabilityMax / 2500f;
    }
}
