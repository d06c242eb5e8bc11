// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Campfire")]
    [Weight(3000)]
    public partial class CampfireItem : WorldObjectItem<CampfireObject>
    {
    }
}
