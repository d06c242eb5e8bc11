// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

using System.Threading;
using Eco.Gameplay.Players;
using Eco.Shared.IoC;

namespace Eco.Mods.Organisms;

public partial class TreeObject : PlantEntity
{
    public const int MaxTreeDebris = 20;
    public const float MaxTrunkPickupSize = 5;
    private int treeDebrisSpawned;

    private void SpawnDebris(Player player, Vector3i abovepos)
    {
                        World.SetBlock(this.Species.DebrisType, abovepos);
                        player.SpawnBlockEffect(abovepos, this.Species.DebrisType, BlockEffect.Place);
                        RoomData.QueueRoomTest(abovepos);
                        if (Interlocked.Increment(ref this.treeDebrisSpawned) >= MaxTreeDebris) return;
    }

    public void Fell(InteractionContext context, object damager)
    {
                this.health = 0;
                this.FellTree(damager);
                EcoSim.PlantSim.KillPlant(this, DeathType.Logging, true);
    }

    private bool CanPickup(TrunkPiece trunk)
    {
        return this.GetBasePickupSize(trunk) <= MaxTrunkPickupSize;
    }
}
