// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Steam Truck")]
    [Weight(15000)]
    public partial class SteamTruckItem : WorldObjectItem<SteamTruckObject>
    {
    }

    public partial class SteamTruckObject : PhysicsWorldObject
    {
        protected override void Initialize()
        {
            base.Initialize();
            this.GetComponent<PublicStorageComponent>().Initialize(24, 5000000);
        }
    }
}
