// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Excavator")]
    [Weight(15000)]
    public partial class ExcavatorItem : WorldObjectItem<ExcavatorObject>
    {
    }

    public partial class ExcavatorObject : PhysicsWorldObject
    {
        protected override void Initialize()
        {
            base.Initialize();
            this.GetComponent<FuelSupplyComponent>().Initialize(2, fuelTagList);
            this.GetComponent<VehicleToolComponent>().Initialize(7, 3000000, new DirtItem(), 100, 200, 0, VehicleUtilities.GetInventoryRestriction(this));
            var excavatorMap = new StackLimitTypeRestriction(true, 100);
            excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Diggable>(), 100);
            excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Minable>(), 100);
        }
    }
}
