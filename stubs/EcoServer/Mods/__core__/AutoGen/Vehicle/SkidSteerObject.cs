// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Skid Steer")]
    [Weight(15000)]
    public partial class SkidSteerItem : WorldObjectItem<SkidSteerObject>
    {
    }

    public partial class SkidSteerObject : PhysicsWorldObject
    {
        protected override void Initialize()
        {
            base.Initialize();
            this.GetComponent<FuelSupplyComponent>().Initialize(2, fuelTagList);
            this.GetComponent<VehicleToolComponent>().Initialize(5, 2400000, new DirtItem(), 100, 200, 0, VehicleUtilities.GetInventoryRestriction(this));
        }
    }
}
