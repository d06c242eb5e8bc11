// Stand-in for a game server source, written for Eco Server Extra Configuration from the lines it reads.

namespace Eco.Mods.TechTree
{
    using Eco.Gameplay.Items;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    public partial class ShovelItem : ToolItem
    {
        public override LocString                  LeftActionDescription             => Localizer.DoStr("Dig");
        public override int                        MaxTake                           => 10;

        public override InteractResult OnActLeft(InteractionContext context)
        {
            var dug = this.Dig(context.Player, context.BlockPosition.Value);
            if (dug) context.Player.MsgLoc($"Dug {this.MaxTake} blocks.");
            else
                context.Player.ErrorLoc($"Nothing to dig.");
            return base.OnActLeft(context);
        }
    }
}
