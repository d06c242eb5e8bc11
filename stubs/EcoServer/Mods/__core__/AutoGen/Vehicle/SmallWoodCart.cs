// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Small Wood Cart")]
    [Weight(15000)]
    public partial class SmallWoodCartItem : WorldObjectItem<SmallWoodCartObject>
    {
    }

    public partial class SmallWoodCartObject : PhysicsWorldObject
    {
        protected override void Initialize()
        {
            base.Initialize();
            this.GetComponent<PublicStorageComponent>().Initialize(8, 1400000);
        }
    }
}
