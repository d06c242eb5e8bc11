// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [MaxStackSize(20)]
    [Weight(20000)]
    [LocDisplayName("Dirt")]
    public partial class DirtItem : BlockItem<DirtBlock>
    {
    }

    [Serialized]
    [MaxStackSize(10)]
    [Weight(20000)]
    [LocDisplayName("Sand")]
    public partial class SandItem : BlockItem<SandBlock>
    {
    }
}
