// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    public partial class CornPlant : PlantEntity
    {
        public CornPlant()
        {
            this.MaturityAgeDays = 0.8f;
        }
    }
}
