// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

using System;
using System.Collections.Generic;
using Eco.Gameplay.Players;

namespace Eco.Mods;

public static class PlayerDefaults
{
    public static Dictionary<UserStatType, float> GetDefaultStats()
    {
        return new Dictionary<UserStatType, float>
        {
            { UserStatType.MaxCarryWeight, 25000 },
        };
    }

    public static Dictionary<Type, int> GetDefaultCampsiteInventory()
    {
        return new Dictionary<Type, int>
        {
            { typeof(CampfireItem), 1 },
            { typeof(TorchStandItem), 2 },
            { typeof(BreadItem), 5 },
            { typeof(StoneAxeItem), 1 },
            { typeof(WoodCartItem), 1 },
            { typeof(MiningSkillScroll), 1 },
        };
    }
}
