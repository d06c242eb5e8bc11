// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using System.Collections.Generic;
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName("Backpack")]
    [Weight(100)]
    public partial class BackpackItem : ClothingItem
    {
        public override LocString DisplayDescription { get { return Localizer.DoStr("A bag to carry more."); } }
        public override bool Starter            { get { return false ; } }

        private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()
        {
            { UserStatType.MaxCarryWeight, 10000 },
            { UserStatType.MovementSpeed, 1 },
        };
        public override Dictionary<UserStatType, float> GetFlatStats() { return flatStats; }
    }
}
