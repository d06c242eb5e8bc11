// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Components;
    using Eco.Gameplay.Objects;
    using Eco.Shared.Localization;

    [Serialized]
    public partial class PoweredStorageSiloObject : WorldObject
    {
        protected override void Initialize()
        {
            var storage = this.GetComponent<PublicStorageComponent>();
            storage.Initialize(100);
            this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());
            storage.Storage.AddInvRestriction(new NotCarriedRestriction());
        }
    }
}
