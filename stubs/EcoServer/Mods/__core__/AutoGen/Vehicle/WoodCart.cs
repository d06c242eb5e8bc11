// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Wood Cart")]
    [Weight(15000)]
    public partial class WoodCartItem : WorldObjectItem<WoodCartObject>
    {
    }

    public partial class WoodCartObject : PhysicsWorldObject
    {
        protected override void Initialize()
        {
            base.Initialize();
            this.GetComponent<PublicStorageComponent>().Initialize(12, 2100000);
        }
    }
}
