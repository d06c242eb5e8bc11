Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents rbTreeDisableDestroyDebris As System.Windows.Forms.RadioButton
    Friend WithEvents ckTreeStumps As System.Windows.Forms.CheckBox
    Friend WithEvents rbTreeEnableDestroyStumps As System.Windows.Forms.RadioButton
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents rbTreeDisableDestroyStumps As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMaxTreeDebris As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents ckMaxTreeDebris As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents ckMilkNo As System.Windows.Forms.CheckBox
    Friend WithEvents ckMilkYes As System.Windows.Forms.CheckBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
End Class
