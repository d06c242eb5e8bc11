// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Truck")]
    [Weight(15000)]
    public partial class TruckItem : WorldObjectItem<TruckObject>
    {
    }

    public partial class TruckObject : PhysicsWorldObject
    {
        protected override void Initialize()
        {
            base.Initialize();
            this.GetComponent<PublicStorageComponent>().Initialize(36, 8000000);
        }
    }
}
