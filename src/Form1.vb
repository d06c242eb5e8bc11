<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents txtDefaultStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyDefaultStockpileSlots As System.Windows.Forms.CheckBox
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents txtStockpileRange As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyStockpileRange As System.Windows.Forms.CheckBox
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents txtStorageBoxRange As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyStorageBoxRange As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents txtLargeLumberStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents txtLumberStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents txtNormalStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents txtSmallStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents txtTinyStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyStockpileSlots As System.Windows.Forms.CheckBox
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents txtGeneralItemBlockWeight As System.Windows.Forms.TextBox
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents ckGeneralItemBlockWeight As System.Windows.Forms.CheckBox
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
	''' <summary>
	''' While AllowUserToAddRows is on, which is the default, a DataGridView always ends with an
	''' empty new row whose cells hold Nothing. Loops over Rows should skip it by testing IsNewRow.
	''' </summary>
	Friend WithEvents dbReceipies As System.Windows.Forms.DataGridView
	Friend WithEvents btnSaveReceipies As System.Windows.Forms.Button
	Friend WithEvents btnLoadReceipe As System.Windows.Forms.Button
	''' <summary>
	''' OrigCarbs and OrigCalories here are grid columns. They are separate from the OrigCarbsVar
	''' and OrigCaloriesVar string fields declared above.
	''' </summary>
	Friend WithEvents FoodName As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodCarbs As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodFat As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodProtein As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodVitamins As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodCalories As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents OrigCarbs As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents OrigCalories As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents txtOUTPUT As System.Windows.Forms.TextBox
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents txtLOCALIZERDESCRIPTION As System.Windows.Forms.TextBox
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents txtFILENAME As System.Windows.Forms.TextBox
	Friend WithEvents Label54 As System.Windows.Forms.Label
	Friend WithEvents txtCALORIES As System.Windows.Forms.TextBox
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents txtVITAMINS As System.Windows.Forms.TextBox
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents txtPROTEIN As System.Windows.Forms.TextBox
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents txtFAT As System.Windows.Forms.TextBox
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents txtCRABS As System.Windows.Forms.TextBox
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents txtDISCRIPTION As System.Windows.Forms.TextBox
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents txtTAG As System.Windows.Forms.TextBox
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents txtDISPLAYNAME As System.Windows.Forms.TextBox
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents dbINGREDIENTS As System.Windows.Forms.DataGridView
	Friend WithEvents txtWEIGHT As System.Windows.Forms.TextBox
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents txtCREATELABORCALORIES As System.Windows.Forms.TextBox
	Friend WithEvents Label44 As System.Windows.Forms.Label
	''' <summary>
	''' txtTypeOf and txtSKILLLEVEL are ComboBoxes despite their prefix. Unless DropDownStyle is
	''' DropDownList, their Text can hold a typed value that is not in Items.
	''' </summary>
	Friend WithEvents txtTypeOf As System.Windows.Forms.ComboBox
	Friend WithEvents Label47 As System.Windows.Forms.Label

End Class
