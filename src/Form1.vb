<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.txtEcoServerPath = New System.Windows.Forms.TextBox()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.btnSave = New System.Windows.Forms.Button()
		Me.btnLoad = New System.Windows.Forms.Button()
		Me.btnBackup = New System.Windows.Forms.Button()
		Me.ckTotalRefresh = New System.Windows.Forms.CheckBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.TabPage4 = New System.Windows.Forms.TabPage()
		Me.TabPage5 = New System.Windows.Forms.TabPage()
		Me.TabPage6 = New System.Windows.Forms.TabPage()
		Me.TabPage7 = New System.Windows.Forms.TabPage()
		Me.TabPage8 = New System.Windows.Forms.TabPage()
		Me.TabPage16 = New System.Windows.Forms.TabPage()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtStorageStackSize = New System.Windows.Forms.TextBox()
		Me.ckApplyStorageStackSize = New System.Windows.Forms.CheckBox()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.txtFoodStackSize = New System.Windows.Forms.TextBox()
		Me.ckApplyFoodStackSize = New System.Windows.Forms.CheckBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.txtWeighBackpack = New System.Windows.Forms.TextBox()
		Me.ckApplyBackpack = New System.Windows.Forms.CheckBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.txtStorageBoxSlots = New System.Windows.Forms.TextBox()
		Me.ckApplyStorage = New System.Windows.Forms.CheckBox()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.txtGrowRate = New System.Windows.Forms.TextBox()
		Me.ckApplyGrowRate = New System.Windows.Forms.CheckBox()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.txtAirPolutionValue = New System.Windows.Forms.TextBox()
		Me.ckApplyAirPolution = New System.Windows.Forms.CheckBox()
		Me.GroupBox9 = New System.Windows.Forms.GroupBox()
		Me.Label41 = New System.Windows.Forms.Label()
		Me.txtGeneralItemBlockWeight = New System.Windows.Forms.TextBox()
		Me.ckGeneralItemBlockWeight = New System.Windows.Forms.CheckBox()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.ckLargeBlock = New System.Windows.Forms.CheckBox()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.rbEnableLargeBlock = New System.Windows.Forms.RadioButton()
		Me.rbDisableLargeBlock = New System.Windows.Forms.RadioButton()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.rbDisableHeightLimit = New System.Windows.Forms.RadioButton()
		Me.rbEnableHeightLimit = New System.Windows.Forms.RadioButton()
		Me.rbNumberHeightLimit = New System.Windows.Forms.RadioButton()
		Me.txtHeightLimitNumber = New System.Windows.Forms.TextBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.rbTailingsEnable = New System.Windows.Forms.RadioButton()
		Me.rbTailingsDisable = New System.Windows.Forms.RadioButton()
		Me.GroupBox22 = New System.Windows.Forms.GroupBox()
		Me.Label109 = New System.Windows.Forms.Label()
		Me.ckMilkYes = New System.Windows.Forms.CheckBox()
		Me.ckMilkNo = New System.Windows.Forms.CheckBox()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.txtSlotsSmallWoodCart = New System.Windows.Forms.TextBox()
		Me.Label104 = New System.Windows.Forms.Label()
		Me.txtWeightSmallWoodCart = New System.Windows.Forms.TextBox()
		Me.ckCarts_SmallWood = New System.Windows.Forms.CheckBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtSlotsWoodCart = New System.Windows.Forms.TextBox()
		Me.Label103 = New System.Windows.Forms.Label()
		Me.txtWeightWoodCart = New System.Windows.Forms.TextBox()
		Me.ckCarts_WoodCart = New System.Windows.Forms.CheckBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtSlotsPoweredCart = New System.Windows.Forms.TextBox()
		Me.Label102 = New System.Windows.Forms.Label()
		Me.txtWeightPoweredCart = New System.Windows.Forms.TextBox()
		Me.ckCarts_PoweredCart = New System.Windows.Forms.CheckBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.txtSlotsSteamTruck = New System.Windows.Forms.TextBox()
		Me.Label101 = New System.Windows.Forms.Label()
		Me.txtWeightSteamTruck = New System.Windows.Forms.TextBox()
		Me.ckCarts_SteamTruck = New System.Windows.Forms.CheckBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.txtSlotsTruck = New System.Windows.Forms.TextBox()
		Me.Label100 = New System.Windows.Forms.Label()
		Me.txtWeightTruck = New System.Windows.Forms.TextBox()
		Me.ckCarts_Truck = New System.Windows.Forms.CheckBox()
		Me.ckWeightIndependently = New System.Windows.Forms.CheckBox()
		Me.btnCheckAllCarts = New System.Windows.Forms.Button()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.txtWeightCarts = New System.Windows.Forms.TextBox()
		Me.ckCarts_Maximum = New System.Windows.Forms.CheckBox()
		Me.GroupBox6 = New System.Windows.Forms.GroupBox()
		Me.ckSkidSteer = New System.Windows.Forms.CheckBox()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.txtSlotsSkidSteer = New System.Windows.Forms.TextBox()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.txtWeightSkidSteer = New System.Windows.Forms.TextBox()
		Me.GroupBox7 = New System.Windows.Forms.GroupBox()
		Me.ckExcavator = New System.Windows.Forms.CheckBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.txtSlotsExcavator = New System.Windows.Forms.TextBox()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.txtWeightExcavator = New System.Windows.Forms.TextBox()
		Me.GroupBox16 = New System.Windows.Forms.GroupBox()
		Me.ckSteamTractor = New System.Windows.Forms.CheckBox()
		Me.Label80 = New System.Windows.Forms.Label()
		Me.Label79 = New System.Windows.Forms.Label()
		Me.txtSlotsSteamTractor = New System.Windows.Forms.TextBox()
		Me.Label81 = New System.Windows.Forms.Label()
		Me.txtWeightSteamTractor = New System.Windows.Forms.TextBox()
		Me.PictureBox9 = New System.Windows.Forms.PictureBox()
		Me.GroupBox17 = New System.Windows.Forms.GroupBox()
		Me.ckVehicleRange = New System.Windows.Forms.CheckBox()
		Me.Label86 = New System.Windows.Forms.Label()
		Me.Label77 = New System.Windows.Forms.Label()
		Me.txtRangeSmallWoodCart = New System.Windows.Forms.TextBox()
		Me.Label87 = New System.Windows.Forms.Label()
		Me.Label75 = New System.Windows.Forms.Label()
		Me.txtRangeWoodCart = New System.Windows.Forms.TextBox()
		Me.Label88 = New System.Windows.Forms.Label()
		Me.Label73 = New System.Windows.Forms.Label()
		Me.txtRangePoweredCart = New System.Windows.Forms.TextBox()
		Me.Label89 = New System.Windows.Forms.Label()
		Me.Label72 = New System.Windows.Forms.Label()
		Me.txtRangeSteamTruck = New System.Windows.Forms.TextBox()
		Me.Label90 = New System.Windows.Forms.Label()
		Me.Label71 = New System.Windows.Forms.Label()
		Me.txtRangeTruck = New System.Windows.Forms.TextBox()
		Me.Label91 = New System.Windows.Forms.Label()
		Me.Label85 = New System.Windows.Forms.Label()
		Me.txtRangeSkidSteer = New System.Windows.Forms.TextBox()
		Me.Label92 = New System.Windows.Forms.Label()
		Me.Label84 = New System.Windows.Forms.Label()
		Me.txtRangeExcavator = New System.Windows.Forms.TextBox()
		Me.Label93 = New System.Windows.Forms.Label()
		Me.Label83 = New System.Windows.Forms.Label()
		Me.txtRangeSteamTractor = New System.Windows.Forms.TextBox()
		Me.Label94 = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.txtDefaultStockpileSlots = New System.Windows.Forms.TextBox()
		Me.ckApplyDefaultStockpileSlots = New System.Windows.Forms.CheckBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.txtStockpileRange = New System.Windows.Forms.TextBox()
		Me.ckApplyStockpileRange = New System.Windows.Forms.CheckBox()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.txtStorageBoxRange = New System.Windows.Forms.TextBox()
		Me.ckApplyStorageBoxRange = New System.Windows.Forms.CheckBox()
		Me.GroupBox8 = New System.Windows.Forms.GroupBox()
		Me.ckApplyStockpileSlots = New System.Windows.Forms.CheckBox()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.txtTinyStockpileSlots = New System.Windows.Forms.TextBox()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.txtSmallStockpileSlots = New System.Windows.Forms.TextBox()
		Me.Label38 = New System.Windows.Forms.Label()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.txtNormalStockpileSlots = New System.Windows.Forms.TextBox()
		Me.Label39 = New System.Windows.Forms.Label()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.txtLumberStockpileSlots = New System.Windows.Forms.TextBox()
		Me.Label40 = New System.Windows.Forms.Label()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.txtLargeLumberStockpileSlots = New System.Windows.Forms.TextBox()
		Me.Label36 = New System.Windows.Forms.Label()
		Me.GroupBox18 = New System.Windows.Forms.GroupBox()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.txtRangeCraftingStations = New System.Windows.Forms.TextBox()
		Me.ckRangeCraftingStations = New System.Windows.Forms.CheckBox()
		Me.Label96 = New System.Windows.Forms.Label()
		Me.GroupBox10 = New System.Windows.Forms.GroupBox()
		Me.ckApplySilos = New System.Windows.Forms.CheckBox()
		Me.Label69 = New System.Windows.Forms.Label()
		Me.txtStorageSilo = New System.Windows.Forms.TextBox()
		Me.Label63 = New System.Windows.Forms.Label()
		Me.Label68 = New System.Windows.Forms.Label()
		Me.txtPoweredStorageSilo = New System.Windows.Forms.TextBox()
		Me.Label64 = New System.Windows.Forms.Label()
		Me.Label70 = New System.Windows.Forms.Label()
		Me.txtIceBoxSlots = New System.Windows.Forms.TextBox()
		Me.Label67 = New System.Windows.Forms.Label()
		Me.GroupBox11 = New System.Windows.Forms.GroupBox()
		Me.Label61 = New System.Windows.Forms.Label()
		Me.txtSiloRange = New System.Windows.Forms.TextBox()
		Me.ckApplySiloRange = New System.Windows.Forms.CheckBox()
		Me.Label58 = New System.Windows.Forms.Label()
		Me.ckSiloRestr = New System.Windows.Forms.CheckBox()
		Me.Label62 = New System.Windows.Forms.Label()
		Me.rbSiloRestrEnable = New System.Windows.Forms.RadioButton()
		Me.rbSiloRestrDisable = New System.Windows.Forms.RadioButton()
		Me.PictureBox5 = New System.Windows.Forms.PictureBox()
		Me.btnLoadReceipe = New System.Windows.Forms.Button()
		Me.btnSaveReceipies = New System.Windows.Forms.Button()
		Me.dbReceipies = New System.Windows.Forms.DataGridView()
		Me.FoodName = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.FoodCarbs = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.FoodFat = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.FoodProtein = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.FoodVitamins = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.FoodCalories = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.OrigCarbs = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.OrigCalories = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Label54 = New System.Windows.Forms.Label()
		Me.txtFILENAME = New System.Windows.Forms.TextBox()
		Me.Label42 = New System.Windows.Forms.Label()
		Me.txtDISPLAYNAME = New System.Windows.Forms.TextBox()
		Me.Label43 = New System.Windows.Forms.Label()
		Me.txtTAG = New System.Windows.Forms.TextBox()
		Me.Label46 = New System.Windows.Forms.Label()
		Me.txtDISCRIPTION = New System.Windows.Forms.TextBox()
		Me.Label48 = New System.Windows.Forms.Label()
		Me.txtCARBS = New System.Windows.Forms.TextBox()
		Me.Label49 = New System.Windows.Forms.Label()
		Me.txtFAT = New System.Windows.Forms.TextBox()
		Me.Label50 = New System.Windows.Forms.Label()
		Me.txtPROTEIN = New System.Windows.Forms.TextBox()
		Me.Label51 = New System.Windows.Forms.Label()
		Me.txtVITAMINS = New System.Windows.Forms.TextBox()
		Me.Label52 = New System.Windows.Forms.Label()
		Me.txtCALORIES = New System.Windows.Forms.TextBox()
		Me.Label45 = New System.Windows.Forms.Label()
		Me.txtWEIGHT = New System.Windows.Forms.TextBox()
		Me.Label57 = New System.Windows.Forms.Label()
		Me.txtLOCALIZERDESCRIPTION = New System.Windows.Forms.TextBox()
		Me.Label53 = New System.Windows.Forms.Label()
		Me.txtOUTPUT = New System.Windows.Forms.TextBox()
		Me.Label44 = New System.Windows.Forms.Label()
		Me.txtCREATELABORCALORIES = New System.Windows.Forms.TextBox()
		Me.Label59 = New System.Windows.Forms.Label()
		Me.txtCraftingTime = New System.Windows.Forms.TextBox()
		Me.Label56 = New System.Windows.Forms.Label()
		Me.Label60 = New System.Windows.Forms.Label()
		Me.txtSKILLLEVEL = New System.Windows.Forms.ComboBox()
		Me.Label47 = New System.Windows.Forms.Label()
		Me.txtTypeOf = New System.Windows.Forms.ComboBox()
		Me.btnLoadIngr = New System.Windows.Forms.Button()
		Me.Label55 = New System.Windows.Forms.Label()
		Me.dbINGREDIENTS = New System.Windows.Forms.DataGridView()
		Me.IngrItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.IngrAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.IngrApply = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.ingITEMName = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.btnCook = New System.Windows.Forms.Button()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.btnLoadTools = New System.Windows.Forms.Button()
		Me.btnDefaultDurability = New System.Windows.Forms.Button()
		Me.btnSaveTools = New System.Windows.Forms.Button()
		Me.Label65 = New System.Windows.Forms.Label()
		Me.Label66 = New System.Windows.Forms.Label()
		Me.dbTools = New System.Windows.Forms.DataGridView()
		Me.dbTool = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dbDurability = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dbApply = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.GroupBox12 = New System.Windows.Forms.GroupBox()
		Me.PictureBox7 = New System.Windows.Forms.PictureBox()
		Me.GroupBox13 = New System.Windows.Forms.GroupBox()
		Me.ckMineClick = New System.Windows.Forms.CheckBox()
		Me.Label74 = New System.Windows.Forms.Label()
		Me.rbMineClickEnable = New System.Windows.Forms.RadioButton()
		Me.rbMineClickDisable = New System.Windows.Forms.RadioButton()
		Me.GroupBox14 = New System.Windows.Forms.GroupBox()
		Me.ckMineChunks = New System.Windows.Forms.CheckBox()
		Me.Label76 = New System.Windows.Forms.Label()
		Me.rbMineChunksEnable = New System.Windows.Forms.RadioButton()
		Me.rbMineChunksDisable = New System.Windows.Forms.RadioButton()
		Me.GroupBox15 = New System.Windows.Forms.GroupBox()
		Me.ckBigShovel = New System.Windows.Forms.CheckBox()
		Me.Label78 = New System.Windows.Forms.Label()
		Me.rbEnableBigShovel = New System.Windows.Forms.RadioButton()
		Me.rbDisableBigShovel = New System.Windows.Forms.RadioButton()
		Me.GroupBox19 = New System.Windows.Forms.GroupBox()
		Me.Label105 = New System.Windows.Forms.Label()
		Me.GroupBox23 = New System.Windows.Forms.GroupBox()
		Me.Label99 = New System.Windows.Forms.Label()
		Me.txtMaxTreeDebris = New System.Windows.Forms.TextBox()
		Me.ckMaxTreeDebris = New System.Windows.Forms.CheckBox()
		Me.GroupBox20 = New System.Windows.Forms.GroupBox()
		Me.ckTreeDebris = New System.Windows.Forms.CheckBox()
		Me.Label107 = New System.Windows.Forms.Label()
		Me.rbTreeEnableDestroyDebris = New System.Windows.Forms.RadioButton()
		Me.rbTreeDisableDestroyDebris = New System.Windows.Forms.RadioButton()
		Me.GroupBox21 = New System.Windows.Forms.GroupBox()
		Me.ckTreeStumps = New System.Windows.Forms.CheckBox()
		Me.Label106 = New System.Windows.Forms.Label()
		Me.rbTreeEnableDestroyStumps = New System.Windows.Forms.RadioButton()
		Me.rbTreeDisableDestroyStumps = New System.Windows.Forms.RadioButton()
		Me.ckTreePickup = New System.Windows.Forms.CheckBox()
		Me.Label108 = New System.Windows.Forms.Label()
		Me.rbTreeEnablePickupTree = New System.Windows.Forms.RadioButton()
		Me.rbTreeDisablePickupTree = New System.Windows.Forms.RadioButton()
		Me.btnLoadAllItems = New System.Windows.Forms.Button()
		Me.ckCampsite = New System.Windows.Forms.CheckBox()
		Me.Label95 = New System.Windows.Forms.Label()
		Me.txtSlotsCampsite = New System.Windows.Forms.TextBox()
		Me.Label97 = New System.Windows.Forms.Label()
		Me.lblSelectedItems = New System.Windows.Forms.Label()
		Me.Label98 = New System.Windows.Forms.Label()
		Me.TabControl2 = New System.Windows.Forms.TabControl()
		Me.TabPage9 = New System.Windows.Forms.TabPage()
		Me.dbPSPFood = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TabPage10 = New System.Windows.Forms.TabPage()
		Me.dbPSPSeeds = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TabPage11 = New System.Windows.Forms.TabPage()
		Me.dbPSPBlocks = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TabPage12 = New System.Windows.Forms.TabPage()
		Me.dbPSPTools = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TabPage13 = New System.Windows.Forms.TabPage()
		Me.dbPSPItems = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TabPage14 = New System.Windows.Forms.TabPage()
		Me.dbPSPVehicles = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TabPage15 = New System.Windows.Forms.TabPage()
		Me.dbPSPSkillScrolls = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewCheckBoxColumn7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.btnLoadClothes = New System.Windows.Forms.Button()
		Me.btnSaveClothes = New System.Windows.Forms.Button()
		Me.Label82 = New System.Windows.Forms.Label()
		Me.PictureBox2 = New System.Windows.Forms.PictureBox()
		Me.dbClothing = New System.Windows.Forms.DataGridView()
		Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.OrDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
		Me.TabControl1.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		Me.TabPage6.SuspendLayout()
		Me.TabPage7.SuspendLayout()
		Me.TabPage8.SuspendLayout()
		Me.TabPage16.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox22.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.GroupBox16.SuspendLayout()
		CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox17.SuspendLayout()
		Me.GroupBox8.SuspendLayout()
		Me.GroupBox18.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dbReceipies, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		CType(Me.dbINGREDIENTS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dbTools, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox12.SuspendLayout()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox13.SuspendLayout()
		Me.GroupBox14.SuspendLayout()
		Me.GroupBox15.SuspendLayout()
		Me.GroupBox19.SuspendLayout()
		Me.GroupBox23.SuspendLayout()
		Me.GroupBox20.SuspendLayout()
		Me.GroupBox21.SuspendLayout()
		Me.TabControl2.SuspendLayout()
		Me.TabPage9.SuspendLayout()
		CType(Me.dbPSPFood, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage10.SuspendLayout()
		CType(Me.dbPSPSeeds, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage11.SuspendLayout()
		CType(Me.dbPSPBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage12.SuspendLayout()
		CType(Me.dbPSPTools, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage13.SuspendLayout()
		CType(Me.dbPSPItems, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage14.SuspendLayout()
		CType(Me.dbPSPVehicles, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage15.SuspendLayout()
		CType(Me.dbPSPSkillScrolls, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.dbClothing, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(8, 11)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(96, 13)
		Me.Label7.TabIndex = 0
		Me.Label7.Text = "Eco Server Path:"
		'
		'txtEcoServerPath
		'
		Me.txtEcoServerPath.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.txtEcoServerPath.Location = New System.Drawing.Point(110, 8)
		Me.txtEcoServerPath.Name = "txtEcoServerPath"
		Me.txtEcoServerPath.Size = New System.Drawing.Size(530, 20)
		Me.txtEcoServerPath.TabIndex = 1
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Controls.Add(Me.TabPage5)
		Me.TabControl1.Controls.Add(Me.TabPage6)
		Me.TabControl1.Controls.Add(Me.TabPage7)
		Me.TabControl1.Controls.Add(Me.TabPage8)
		Me.TabControl1.Controls.Add(Me.TabPage16)
		Me.TabControl1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Location = New System.Drawing.Point(8, 34)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(632, 500)
		Me.TabControl1.TabIndex = 2
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.ProgressBar1.Location = New System.Drawing.Point(8, 540)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(632, 12)
		Me.ProgressBar1.TabIndex = 3
		'
		'Button1
		'
		Me.Button1.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.Button1.Location = New System.Drawing.Point(8, 558)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(120, 28)
		Me.Button1.TabIndex = 4
		Me.Button1.Text = "Apply"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'btnSave
		'
		Me.btnSave.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.btnSave.Location = New System.Drawing.Point(134, 558)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(110, 28)
		Me.btnSave.TabIndex = 5
		Me.btnSave.Text = "Save Settings"
		Me.btnSave.UseVisualStyleBackColor = True
		'
		'btnLoad
		'
		Me.btnLoad.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.btnLoad.Location = New System.Drawing.Point(250, 558)
		Me.btnLoad.Name = "btnLoad"
		Me.btnLoad.Size = New System.Drawing.Size(110, 28)
		Me.btnLoad.TabIndex = 6
		Me.btnLoad.Text = "Load Settings"
		Me.btnLoad.UseVisualStyleBackColor = True
		'
		'btnBackup
		'
		Me.btnBackup.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.btnBackup.Location = New System.Drawing.Point(366, 558)
		Me.btnBackup.Name = "btnBackup"
		Me.btnBackup.Size = New System.Drawing.Size(130, 28)
		Me.btnBackup.TabIndex = 7
		Me.btnBackup.Text = "Backup Mod Folder"
		Me.btnBackup.UseVisualStyleBackColor = True
		'
		'ckTotalRefresh
		'
		Me.ckTotalRefresh.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.ckTotalRefresh.AutoSize = True
		Me.ckTotalRefresh.Location = New System.Drawing.Point(506, 564)
		Me.ckTotalRefresh.Name = "ckTotalRefresh"
		Me.ckTotalRefresh.Size = New System.Drawing.Size(98, 17)
		Me.ckTotalRefresh.TabIndex = 8
		Me.ckTotalRefresh.Text = "Total Refresh"
		Me.ckTotalRefresh.UseVisualStyleBackColor = True
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.Location = New System.Drawing.Point(616, 562)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox1.TabIndex = 9
		Me.PictureBox1.TabStop = False
		'
		'Label26
		'
		Me.Label26.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.Label26.AutoSize = True
		Me.Label26.Location = New System.Drawing.Point(8, 594)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(684, 13)
		Me.Label26.TabIndex = 10
		Me.Label26.Text = "Apply writes *.override.cs files into Mods\UserCode (Total Refresh empties it first). Backup copies the core mods."
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.GroupBox22)
		Me.TabPage1.Controls.Add(Me.GroupBox3)
		Me.TabPage1.Controls.Add(Me.GroupBox2)
		Me.TabPage1.Controls.Add(Me.GroupBox5)
		Me.TabPage1.Controls.Add(Me.GroupBox9)
		Me.TabPage1.Controls.Add(Me.GroupBox4)
		Me.TabPage1.Controls.Add(Me.ckApplyGrowRate)
		Me.TabPage1.Controls.Add(Me.txtGrowRate)
		Me.TabPage1.Controls.Add(Me.Label8)
		Me.TabPage1.Controls.Add(Me.ckApplyStorage)
		Me.TabPage1.Controls.Add(Me.txtStorageBoxSlots)
		Me.TabPage1.Controls.Add(Me.Label10)
		Me.TabPage1.Controls.Add(Me.ckApplyBackpack)
		Me.TabPage1.Controls.Add(Me.txtWeighBackpack)
		Me.TabPage1.Controls.Add(Me.Label2)
		Me.TabPage1.Controls.Add(Me.ckApplyFoodStackSize)
		Me.TabPage1.Controls.Add(Me.txtFoodStackSize)
		Me.TabPage1.Controls.Add(Me.Label24)
		Me.TabPage1.Controls.Add(Me.ckApplyStorageStackSize)
		Me.TabPage1.Controls.Add(Me.txtStorageStackSize)
		Me.TabPage1.Controls.Add(Me.Label1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(624, 474)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "General"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.GroupBox17)
		Me.TabPage2.Controls.Add(Me.GroupBox16)
		Me.TabPage2.Controls.Add(Me.GroupBox7)
		Me.TabPage2.Controls.Add(Me.GroupBox6)
		Me.TabPage2.Controls.Add(Me.GroupBox1)
		Me.TabPage2.Location = New System.Drawing.Point(4, 22)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(624, 474)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Vehicles"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.GroupBox11)
		Me.TabPage3.Controls.Add(Me.GroupBox10)
		Me.TabPage3.Controls.Add(Me.GroupBox18)
		Me.TabPage3.Controls.Add(Me.GroupBox8)
		Me.TabPage3.Controls.Add(Me.ckApplyStorageBoxRange)
		Me.TabPage3.Controls.Add(Me.txtStorageBoxRange)
		Me.TabPage3.Controls.Add(Me.Label29)
		Me.TabPage3.Controls.Add(Me.ckApplyStockpileRange)
		Me.TabPage3.Controls.Add(Me.txtStockpileRange)
		Me.TabPage3.Controls.Add(Me.Label28)
		Me.TabPage3.Controls.Add(Me.ckApplyDefaultStockpileSlots)
		Me.TabPage3.Controls.Add(Me.txtDefaultStockpileSlots)
		Me.TabPage3.Controls.Add(Me.Label27)
		Me.TabPage3.Location = New System.Drawing.Point(4, 22)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage3.Size = New System.Drawing.Size(624, 474)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Storage"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.dbReceipies)
		Me.TabPage4.Controls.Add(Me.btnSaveReceipies)
		Me.TabPage4.Controls.Add(Me.btnLoadReceipe)
		Me.TabPage4.Location = New System.Drawing.Point(4, 22)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage4.Size = New System.Drawing.Size(624, 474)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "Food Nutrition"
		Me.TabPage4.UseVisualStyleBackColor = True
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.Button2)
		Me.TabPage5.Controls.Add(Me.btnCook)
		Me.TabPage5.Controls.Add(Me.dbINGREDIENTS)
		Me.TabPage5.Controls.Add(Me.Label55)
		Me.TabPage5.Controls.Add(Me.btnLoadIngr)
		Me.TabPage5.Controls.Add(Me.Panel1)
		Me.TabPage5.Location = New System.Drawing.Point(4, 22)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage5.Size = New System.Drawing.Size(624, 474)
		Me.TabPage5.TabIndex = 4
		Me.TabPage5.Text = "Cook"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'TabPage6
		'
		Me.TabPage6.Controls.Add(Me.dbTools)
		Me.TabPage6.Controls.Add(Me.Label66)
		Me.TabPage6.Controls.Add(Me.Label65)
		Me.TabPage6.Controls.Add(Me.btnSaveTools)
		Me.TabPage6.Controls.Add(Me.btnDefaultDurability)
		Me.TabPage6.Controls.Add(Me.btnLoadTools)
		Me.TabPage6.Location = New System.Drawing.Point(4, 22)
		Me.TabPage6.Name = "TabPage6"
		Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage6.Size = New System.Drawing.Size(624, 474)
		Me.TabPage6.TabIndex = 5
		Me.TabPage6.Text = "Tools"
		Me.TabPage6.UseVisualStyleBackColor = True
		'
		'TabPage7
		'
		Me.TabPage7.Controls.Add(Me.GroupBox19)
		Me.TabPage7.Controls.Add(Me.GroupBox15)
		Me.TabPage7.Controls.Add(Me.GroupBox12)
		Me.TabPage7.Location = New System.Drawing.Point(4, 22)
		Me.TabPage7.Name = "TabPage7"
		Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage7.Size = New System.Drawing.Size(624, 474)
		Me.TabPage7.TabIndex = 6
		Me.TabPage7.Text = "Mining and Trees"
		Me.TabPage7.UseVisualStyleBackColor = True
		'
		'TabPage8
		'
		Me.TabPage8.Controls.Add(Me.TabControl2)
		Me.TabPage8.Controls.Add(Me.Label98)
		Me.TabPage8.Controls.Add(Me.lblSelectedItems)
		Me.TabPage8.Controls.Add(Me.Label97)
		Me.TabPage8.Controls.Add(Me.txtSlotsCampsite)
		Me.TabPage8.Controls.Add(Me.Label95)
		Me.TabPage8.Controls.Add(Me.ckCampsite)
		Me.TabPage8.Controls.Add(Me.btnLoadAllItems)
		Me.TabPage8.Location = New System.Drawing.Point(4, 22)
		Me.TabPage8.Name = "TabPage8"
		Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage8.Size = New System.Drawing.Size(624, 474)
		Me.TabPage8.TabIndex = 7
		Me.TabPage8.Text = "Player Start Pack"
		Me.TabPage8.UseVisualStyleBackColor = True
		'
		'TabPage16
		'
		Me.TabPage16.Controls.Add(Me.dbClothing)
		Me.TabPage16.Controls.Add(Me.PictureBox2)
		Me.TabPage16.Controls.Add(Me.Label82)
		Me.TabPage16.Controls.Add(Me.btnSaveClothes)
		Me.TabPage16.Controls.Add(Me.btnLoadClothes)
		Me.TabPage16.Location = New System.Drawing.Point(4, 22)
		Me.TabPage16.Name = "TabPage16"
		Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage16.Size = New System.Drawing.Size(624, 474)
		Me.TabPage16.TabIndex = 8
		Me.TabPage16.Text = "Clothing"
		Me.TabPage16.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(10, 12)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(162, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Stack Size (storage items):"
		'
		'txtStorageStackSize
		'
		Me.txtStorageStackSize.Location = New System.Drawing.Point(190, 9)
		Me.txtStorageStackSize.Name = "txtStorageStackSize"
		Me.txtStorageStackSize.Size = New System.Drawing.Size(100, 20)
		Me.txtStorageStackSize.TabIndex = 1
		'
		'ckApplyStorageStackSize
		'
		Me.ckApplyStorageStackSize.AutoSize = True
		Me.ckApplyStorageStackSize.Location = New System.Drawing.Point(300, 10)
		Me.ckApplyStorageStackSize.Name = "ckApplyStorageStackSize"
		Me.ckApplyStorageStackSize.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyStorageStackSize.TabIndex = 2
		Me.ckApplyStorageStackSize.Text = "Apply"
		Me.ckApplyStorageStackSize.UseVisualStyleBackColor = True
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Location = New System.Drawing.Point(10, 40)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(192, 13)
		Me.Label24.TabIndex = 3
		Me.Label24.Text = "Stack Size (food, items, seeds):"
		'
		'txtFoodStackSize
		'
		Me.txtFoodStackSize.Location = New System.Drawing.Point(190, 37)
		Me.txtFoodStackSize.Name = "txtFoodStackSize"
		Me.txtFoodStackSize.Size = New System.Drawing.Size(100, 20)
		Me.txtFoodStackSize.TabIndex = 4
		'
		'ckApplyFoodStackSize
		'
		Me.ckApplyFoodStackSize.AutoSize = True
		Me.ckApplyFoodStackSize.Location = New System.Drawing.Point(300, 38)
		Me.ckApplyFoodStackSize.Name = "ckApplyFoodStackSize"
		Me.ckApplyFoodStackSize.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyFoodStackSize.TabIndex = 5
		Me.ckApplyFoodStackSize.Text = "Apply"
		Me.ckApplyFoodStackSize.UseVisualStyleBackColor = True
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(10, 68)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(120, 13)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "Backpack Max Weight:"
		'
		'txtWeighBackpack
		'
		Me.txtWeighBackpack.Location = New System.Drawing.Point(190, 65)
		Me.txtWeighBackpack.Name = "txtWeighBackpack"
		Me.txtWeighBackpack.Size = New System.Drawing.Size(100, 20)
		Me.txtWeighBackpack.TabIndex = 7
		'
		'ckApplyBackpack
		'
		Me.ckApplyBackpack.AutoSize = True
		Me.ckApplyBackpack.Location = New System.Drawing.Point(300, 66)
		Me.ckApplyBackpack.Name = "ckApplyBackpack"
		Me.ckApplyBackpack.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyBackpack.TabIndex = 8
		Me.ckApplyBackpack.Text = "Apply"
		Me.ckApplyBackpack.UseVisualStyleBackColor = True
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(10, 96)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(108, 13)
		Me.Label10.TabIndex = 9
		Me.Label10.Text = "Storage Box Slots:"
		'
		'txtStorageBoxSlots
		'
		Me.txtStorageBoxSlots.Location = New System.Drawing.Point(190, 93)
		Me.txtStorageBoxSlots.Name = "txtStorageBoxSlots"
		Me.txtStorageBoxSlots.Size = New System.Drawing.Size(100, 20)
		Me.txtStorageBoxSlots.TabIndex = 10
		'
		'ckApplyStorage
		'
		Me.ckApplyStorage.AutoSize = True
		Me.ckApplyStorage.Location = New System.Drawing.Point(300, 94)
		Me.ckApplyStorage.Name = "ckApplyStorage"
		Me.ckApplyStorage.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyStorage.TabIndex = 11
		Me.ckApplyStorage.Text = "Apply"
		Me.ckApplyStorage.UseVisualStyleBackColor = True
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(10, 124)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(138, 13)
		Me.Label8.TabIndex = 12
		Me.Label8.Text = "Plant Grow Rate (days):"
		'
		'txtGrowRate
		'
		Me.txtGrowRate.Location = New System.Drawing.Point(190, 121)
		Me.txtGrowRate.Name = "txtGrowRate"
		Me.txtGrowRate.Size = New System.Drawing.Size(100, 20)
		Me.txtGrowRate.TabIndex = 13
		'
		'ckApplyGrowRate
		'
		Me.ckApplyGrowRate.AutoSize = True
		Me.ckApplyGrowRate.Location = New System.Drawing.Point(300, 122)
		Me.ckApplyGrowRate.Name = "ckApplyGrowRate"
		Me.ckApplyGrowRate.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyGrowRate.TabIndex = 14
		Me.ckApplyGrowRate.Text = "Apply"
		Me.ckApplyGrowRate.UseVisualStyleBackColor = True
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.ckApplyAirPolution)
		Me.GroupBox4.Controls.Add(Me.txtAirPolutionValue)
		Me.GroupBox4.Controls.Add(Me.Label17)
		Me.GroupBox4.Location = New System.Drawing.Point(370, 6)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(244, 74)
		Me.GroupBox4.TabIndex = 15
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Air Pollution"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Location = New System.Drawing.Point(10, 24)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(36, 13)
		Me.Label17.TabIndex = 0
		Me.Label17.Text = "Value:"
		'
		'txtAirPolutionValue
		'
		Me.txtAirPolutionValue.Location = New System.Drawing.Point(70, 21)
		Me.txtAirPolutionValue.Name = "txtAirPolutionValue"
		Me.txtAirPolutionValue.Size = New System.Drawing.Size(80, 20)
		Me.txtAirPolutionValue.TabIndex = 1
		'
		'ckApplyAirPolution
		'
		Me.ckApplyAirPolution.AutoSize = True
		Me.ckApplyAirPolution.Location = New System.Drawing.Point(160, 22)
		Me.ckApplyAirPolution.Name = "ckApplyAirPolution"
		Me.ckApplyAirPolution.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyAirPolution.TabIndex = 2
		Me.ckApplyAirPolution.Text = "Apply"
		Me.ckApplyAirPolution.UseVisualStyleBackColor = True
		'
		'GroupBox9
		'
		Me.GroupBox9.Controls.Add(Me.PictureBox4)
		Me.GroupBox9.Controls.Add(Me.ckGeneralItemBlockWeight)
		Me.GroupBox9.Controls.Add(Me.txtGeneralItemBlockWeight)
		Me.GroupBox9.Controls.Add(Me.Label41)
		Me.GroupBox9.Location = New System.Drawing.Point(370, 86)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.Size = New System.Drawing.Size(244, 74)
		Me.GroupBox9.TabIndex = 16
		Me.GroupBox9.TabStop = False
		Me.GroupBox9.Text = "Weight of every Item and Block"
		'
		'Label41
		'
		Me.Label41.AutoSize = True
		Me.Label41.Location = New System.Drawing.Point(10, 24)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(42, 13)
		Me.Label41.TabIndex = 0
		Me.Label41.Text = "Weight:"
		'
		'txtGeneralItemBlockWeight
		'
		Me.txtGeneralItemBlockWeight.Location = New System.Drawing.Point(70, 21)
		Me.txtGeneralItemBlockWeight.Name = "txtGeneralItemBlockWeight"
		Me.txtGeneralItemBlockWeight.Size = New System.Drawing.Size(80, 20)
		Me.txtGeneralItemBlockWeight.TabIndex = 1
		'
		'ckGeneralItemBlockWeight
		'
		Me.ckGeneralItemBlockWeight.AutoSize = True
		Me.ckGeneralItemBlockWeight.Location = New System.Drawing.Point(160, 22)
		Me.ckGeneralItemBlockWeight.Name = "ckGeneralItemBlockWeight"
		Me.ckGeneralItemBlockWeight.Size = New System.Drawing.Size(50, 17)
		Me.ckGeneralItemBlockWeight.TabIndex = 2
		Me.ckGeneralItemBlockWeight.Text = "Apply"
		Me.ckGeneralItemBlockWeight.UseVisualStyleBackColor = True
		'
		'PictureBox4
		'
		Me.PictureBox4.Location = New System.Drawing.Point(214, 44)
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox4.TabIndex = 3
		Me.PictureBox4.TabStop = False
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.rbDisableLargeBlock)
		Me.GroupBox5.Controls.Add(Me.rbEnableLargeBlock)
		Me.GroupBox5.Controls.Add(Me.Label25)
		Me.GroupBox5.Controls.Add(Me.ckLargeBlock)
		Me.GroupBox5.Location = New System.Drawing.Point(10, 160)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(350, 96)
		Me.GroupBox5.TabIndex = 17
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Large Blocks"
		'
		'ckLargeBlock
		'
		Me.ckLargeBlock.AutoSize = True
		Me.ckLargeBlock.Location = New System.Drawing.Point(10, 18)
		Me.ckLargeBlock.Name = "ckLargeBlock"
		Me.ckLargeBlock.Size = New System.Drawing.Size(56, 17)
		Me.ckLargeBlock.TabIndex = 0
		Me.ckLargeBlock.Text = "Change"
		Me.ckLargeBlock.UseVisualStyleBackColor = True
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.Location = New System.Drawing.Point(10, 40)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(348, 13)
		Me.Label25.TabIndex = 1
		Me.Label25.Text = "Storage chests and campsite refuse large (carried) blocks:"
		'
		'rbEnableLargeBlock
		'
		Me.rbEnableLargeBlock.AutoSize = True
		Me.rbEnableLargeBlock.Location = New System.Drawing.Point(10, 60)
		Me.rbEnableLargeBlock.Name = "rbEnableLargeBlock"
		Me.rbEnableLargeBlock.Size = New System.Drawing.Size(56, 17)
		Me.rbEnableLargeBlock.TabIndex = 2
		Me.rbEnableLargeBlock.TabStop = True
		Me.rbEnableLargeBlock.Text = "Enable"
		Me.rbEnableLargeBlock.UseVisualStyleBackColor = True
		'
		'rbDisableLargeBlock
		'
		Me.rbDisableLargeBlock.AutoSize = True
		Me.rbDisableLargeBlock.Location = New System.Drawing.Point(120, 60)
		Me.rbDisableLargeBlock.Name = "rbDisableLargeBlock"
		Me.rbDisableLargeBlock.Size = New System.Drawing.Size(62, 17)
		Me.rbDisableLargeBlock.TabIndex = 3
		Me.rbDisableLargeBlock.TabStop = True
		Me.rbDisableLargeBlock.Text = "Disable"
		Me.rbDisableLargeBlock.UseVisualStyleBackColor = True
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.txtHeightLimitNumber)
		Me.GroupBox2.Controls.Add(Me.rbNumberHeightLimit)
		Me.GroupBox2.Controls.Add(Me.rbEnableHeightLimit)
		Me.GroupBox2.Controls.Add(Me.rbDisableHeightLimit)
		Me.GroupBox2.Controls.Add(Me.Label12)
		Me.GroupBox2.Location = New System.Drawing.Point(370, 166)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(244, 120)
		Me.GroupBox2.TabIndex = 18
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Stockpile Height Limit"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(10, 20)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(210, 13)
		Me.Label12.TabIndex = 0
		Me.Label12.Text = "Height of the stacks in stockpiles:"
		'
		'rbDisableHeightLimit
		'
		Me.rbDisableHeightLimit.AutoSize = True
		Me.rbDisableHeightLimit.Location = New System.Drawing.Point(10, 40)
		Me.rbDisableHeightLimit.Name = "rbDisableHeightLimit"
		Me.rbDisableHeightLimit.Size = New System.Drawing.Size(68, 17)
		Me.rbDisableHeightLimit.TabIndex = 1
		Me.rbDisableHeightLimit.TabStop = True
		Me.rbDisableHeightLimit.Text = "No limit"
		Me.rbDisableHeightLimit.UseVisualStyleBackColor = True
		'
		'rbEnableHeightLimit
		'
		Me.rbEnableHeightLimit.AutoSize = True
		Me.rbEnableHeightLimit.Location = New System.Drawing.Point(10, 62)
		Me.rbEnableHeightLimit.Name = "rbEnableHeightLimit"
		Me.rbEnableHeightLimit.Size = New System.Drawing.Size(116, 17)
		Me.rbEnableHeightLimit.TabIndex = 2
		Me.rbEnableHeightLimit.TabStop = True
		Me.rbEnableHeightLimit.Text = "Stockpile height"
		Me.rbEnableHeightLimit.UseVisualStyleBackColor = True
		'
		'rbNumberHeightLimit
		'
		Me.rbNumberHeightLimit.AutoSize = True
		Me.rbNumberHeightLimit.Location = New System.Drawing.Point(10, 86)
		Me.rbNumberHeightLimit.Name = "rbNumberHeightLimit"
		Me.rbNumberHeightLimit.Size = New System.Drawing.Size(62, 17)
		Me.rbNumberHeightLimit.TabIndex = 3
		Me.rbNumberHeightLimit.TabStop = True
		Me.rbNumberHeightLimit.Text = "Number:"
		Me.rbNumberHeightLimit.UseVisualStyleBackColor = True
		'
		'txtHeightLimitNumber
		'
		Me.txtHeightLimitNumber.Location = New System.Drawing.Point(90, 84)
		Me.txtHeightLimitNumber.Name = "txtHeightLimitNumber"
		Me.txtHeightLimitNumber.Size = New System.Drawing.Size(80, 20)
		Me.txtHeightLimitNumber.TabIndex = 4
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.rbTailingsDisable)
		Me.GroupBox3.Controls.Add(Me.rbTailingsEnable)
		Me.GroupBox3.Controls.Add(Me.Label16)
		Me.GroupBox3.Location = New System.Drawing.Point(10, 262)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(350, 70)
		Me.GroupBox3.TabIndex = 19
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Tailings"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.Location = New System.Drawing.Point(10, 20)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(132, 13)
		Me.Label16.TabIndex = 0
		Me.Label16.Text = "Recipes give tailings:"
		'
		'rbTailingsEnable
		'
		Me.rbTailingsEnable.AutoSize = True
		Me.rbTailingsEnable.Location = New System.Drawing.Point(10, 42)
		Me.rbTailingsEnable.Name = "rbTailingsEnable"
		Me.rbTailingsEnable.Size = New System.Drawing.Size(56, 17)
		Me.rbTailingsEnable.TabIndex = 1
		Me.rbTailingsEnable.TabStop = True
		Me.rbTailingsEnable.Text = "Enable"
		Me.rbTailingsEnable.UseVisualStyleBackColor = True
		'
		'rbTailingsDisable
		'
		Me.rbTailingsDisable.AutoSize = True
		Me.rbTailingsDisable.Location = New System.Drawing.Point(120, 42)
		Me.rbTailingsDisable.Name = "rbTailingsDisable"
		Me.rbTailingsDisable.Size = New System.Drawing.Size(62, 17)
		Me.rbTailingsDisable.TabIndex = 2
		Me.rbTailingsDisable.TabStop = True
		Me.rbTailingsDisable.Text = "Disable"
		Me.rbTailingsDisable.UseVisualStyleBackColor = True
		'
		'GroupBox22
		'
		Me.GroupBox22.Controls.Add(Me.ckMilkNo)
		Me.GroupBox22.Controls.Add(Me.ckMilkYes)
		Me.GroupBox22.Controls.Add(Me.Label109)
		Me.GroupBox22.Location = New System.Drawing.Point(370, 292)
		Me.GroupBox22.Name = "GroupBox22"
		Me.GroupBox22.Size = New System.Drawing.Size(244, 90)
		Me.GroupBox22.TabIndex = 20
		Me.GroupBox22.TabStop = False
		Me.GroupBox22.Text = "Milk"
		'
		'Label109
		'
		Me.Label109.AutoSize = True
		Me.Label109.Location = New System.Drawing.Point(10, 20)
		Me.Label109.Name = "Label109"
		Me.Label109.Size = New System.Drawing.Size(216, 13)
		Me.Label109.TabIndex = 0
		Me.Label109.Text = "Milk crafted at the Cast Iron Stove:"
		'
		'ckMilkYes
		'
		Me.ckMilkYes.AutoSize = True
		Me.ckMilkYes.Location = New System.Drawing.Point(10, 42)
		Me.ckMilkYes.Name = "ckMilkYes"
		Me.ckMilkYes.Size = New System.Drawing.Size(104, 17)
		Me.ckMilkYes.TabIndex = 1
		Me.ckMilkYes.Text = "Craftable Milk"
		Me.ckMilkYes.UseVisualStyleBackColor = True
		'
		'ckMilkNo
		'
		Me.ckMilkNo.AutoSize = True
		Me.ckMilkNo.Location = New System.Drawing.Point(10, 64)
		Me.ckMilkNo.Name = "ckMilkNo"
		Me.ckMilkNo.Size = New System.Drawing.Size(98, 17)
		Me.ckMilkNo.TabIndex = 2
		Me.ckMilkNo.Text = "Original Milk"
		Me.ckMilkNo.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.ckCarts_Maximum)
		Me.GroupBox1.Controls.Add(Me.txtWeightCarts)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label15)
		Me.GroupBox1.Controls.Add(Me.btnCheckAllCarts)
		Me.GroupBox1.Controls.Add(Me.ckWeightIndependently)
		Me.GroupBox1.Controls.Add(Me.ckCarts_Truck)
		Me.GroupBox1.Controls.Add(Me.txtWeightTruck)
		Me.GroupBox1.Controls.Add(Me.Label100)
		Me.GroupBox1.Controls.Add(Me.txtSlotsTruck)
		Me.GroupBox1.Controls.Add(Me.Label11)
		Me.GroupBox1.Controls.Add(Me.ckCarts_SteamTruck)
		Me.GroupBox1.Controls.Add(Me.txtWeightSteamTruck)
		Me.GroupBox1.Controls.Add(Me.Label101)
		Me.GroupBox1.Controls.Add(Me.txtSlotsSteamTruck)
		Me.GroupBox1.Controls.Add(Me.Label9)
		Me.GroupBox1.Controls.Add(Me.ckCarts_PoweredCart)
		Me.GroupBox1.Controls.Add(Me.txtWeightPoweredCart)
		Me.GroupBox1.Controls.Add(Me.Label102)
		Me.GroupBox1.Controls.Add(Me.txtSlotsPoweredCart)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.ckCarts_WoodCart)
		Me.GroupBox1.Controls.Add(Me.txtWeightWoodCart)
		Me.GroupBox1.Controls.Add(Me.Label103)
		Me.GroupBox1.Controls.Add(Me.txtSlotsWoodCart)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.ckCarts_SmallWood)
		Me.GroupBox1.Controls.Add(Me.txtWeightSmallWoodCart)
		Me.GroupBox1.Controls.Add(Me.Label104)
		Me.GroupBox1.Controls.Add(Me.txtSlotsSmallWoodCart)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label14)
		Me.GroupBox1.Controls.Add(Me.Label13)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(606, 196)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Carts and Trucks"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(130, 20)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(30, 13)
		Me.Label13.TabIndex = 0
		Me.Label13.Text = "Slots"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(250, 20)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(60, 13)
		Me.Label14.TabIndex = 1
		Me.Label14.Text = "Own Weight"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(10, 40)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(96, 13)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "Small Wood Cart:"
		'
		'txtSlotsSmallWoodCart
		'
		Me.txtSlotsSmallWoodCart.Location = New System.Drawing.Point(130, 37)
		Me.txtSlotsSmallWoodCart.Name = "txtSlotsSmallWoodCart"
		Me.txtSlotsSmallWoodCart.Size = New System.Drawing.Size(60, 20)
		Me.txtSlotsSmallWoodCart.TabIndex = 3
		'
		'Label104
		'
		Me.Label104.AutoSize = True
		Me.Label104.Location = New System.Drawing.Point(200, 40)
		Me.Label104.Name = "Label104"
		Me.Label104.Size = New System.Drawing.Size(42, 13)
		Me.Label104.TabIndex = 4
		Me.Label104.Text = "Weight:"
		'
		'txtWeightSmallWoodCart
		'
		Me.txtWeightSmallWoodCart.Location = New System.Drawing.Point(250, 37)
		Me.txtWeightSmallWoodCart.Name = "txtWeightSmallWoodCart"
		Me.txtWeightSmallWoodCart.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightSmallWoodCart.TabIndex = 5
		'
		'ckCarts_SmallWood
		'
		Me.ckCarts_SmallWood.AutoSize = True
		Me.ckCarts_SmallWood.Location = New System.Drawing.Point(350, 38)
		Me.ckCarts_SmallWood.Name = "ckCarts_SmallWood"
		Me.ckCarts_SmallWood.Size = New System.Drawing.Size(86, 17)
		Me.ckCarts_SmallWood.TabIndex = 6
		Me.ckCarts_SmallWood.Text = "Apply slots"
		Me.ckCarts_SmallWood.UseVisualStyleBackColor = True
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(10, 64)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(60, 13)
		Me.Label5.TabIndex = 7
		Me.Label5.Text = "Wood Cart:"
		'
		'txtSlotsWoodCart
		'
		Me.txtSlotsWoodCart.Location = New System.Drawing.Point(130, 61)
		Me.txtSlotsWoodCart.Name = "txtSlotsWoodCart"
		Me.txtSlotsWoodCart.Size = New System.Drawing.Size(60, 20)
		Me.txtSlotsWoodCart.TabIndex = 8
		'
		'Label103
		'
		Me.Label103.AutoSize = True
		Me.Label103.Location = New System.Drawing.Point(200, 64)
		Me.Label103.Name = "Label103"
		Me.Label103.Size = New System.Drawing.Size(42, 13)
		Me.Label103.TabIndex = 9
		Me.Label103.Text = "Weight:"
		'
		'txtWeightWoodCart
		'
		Me.txtWeightWoodCart.Location = New System.Drawing.Point(250, 61)
		Me.txtWeightWoodCart.Name = "txtWeightWoodCart"
		Me.txtWeightWoodCart.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightWoodCart.TabIndex = 10
		'
		'ckCarts_WoodCart
		'
		Me.ckCarts_WoodCart.AutoSize = True
		Me.ckCarts_WoodCart.Location = New System.Drawing.Point(350, 62)
		Me.ckCarts_WoodCart.Name = "ckCarts_WoodCart"
		Me.ckCarts_WoodCart.Size = New System.Drawing.Size(86, 17)
		Me.ckCarts_WoodCart.TabIndex = 11
		Me.ckCarts_WoodCart.Text = "Apply slots"
		Me.ckCarts_WoodCart.UseVisualStyleBackColor = True
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(10, 88)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(78, 13)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = "Powered Cart:"
		'
		'txtSlotsPoweredCart
		'
		Me.txtSlotsPoweredCart.Location = New System.Drawing.Point(130, 85)
		Me.txtSlotsPoweredCart.Name = "txtSlotsPoweredCart"
		Me.txtSlotsPoweredCart.Size = New System.Drawing.Size(60, 20)
		Me.txtSlotsPoweredCart.TabIndex = 13
		'
		'Label102
		'
		Me.Label102.AutoSize = True
		Me.Label102.Location = New System.Drawing.Point(200, 88)
		Me.Label102.Name = "Label102"
		Me.Label102.Size = New System.Drawing.Size(42, 13)
		Me.Label102.TabIndex = 14
		Me.Label102.Text = "Weight:"
		'
		'txtWeightPoweredCart
		'
		Me.txtWeightPoweredCart.Location = New System.Drawing.Point(250, 85)
		Me.txtWeightPoweredCart.Name = "txtWeightPoweredCart"
		Me.txtWeightPoweredCart.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightPoweredCart.TabIndex = 15
		'
		'ckCarts_PoweredCart
		'
		Me.ckCarts_PoweredCart.AutoSize = True
		Me.ckCarts_PoweredCart.Location = New System.Drawing.Point(350, 86)
		Me.ckCarts_PoweredCart.Name = "ckCarts_PoweredCart"
		Me.ckCarts_PoweredCart.Size = New System.Drawing.Size(86, 17)
		Me.ckCarts_PoweredCart.TabIndex = 16
		Me.ckCarts_PoweredCart.Text = "Apply slots"
		Me.ckCarts_PoweredCart.UseVisualStyleBackColor = True
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(10, 112)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(72, 13)
		Me.Label9.TabIndex = 17
		Me.Label9.Text = "Steam Truck:"
		'
		'txtSlotsSteamTruck
		'
		Me.txtSlotsSteamTruck.Location = New System.Drawing.Point(130, 109)
		Me.txtSlotsSteamTruck.Name = "txtSlotsSteamTruck"
		Me.txtSlotsSteamTruck.Size = New System.Drawing.Size(60, 20)
		Me.txtSlotsSteamTruck.TabIndex = 18
		'
		'Label101
		'
		Me.Label101.AutoSize = True
		Me.Label101.Location = New System.Drawing.Point(200, 112)
		Me.Label101.Name = "Label101"
		Me.Label101.Size = New System.Drawing.Size(42, 13)
		Me.Label101.TabIndex = 19
		Me.Label101.Text = "Weight:"
		'
		'txtWeightSteamTruck
		'
		Me.txtWeightSteamTruck.Location = New System.Drawing.Point(250, 109)
		Me.txtWeightSteamTruck.Name = "txtWeightSteamTruck"
		Me.txtWeightSteamTruck.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightSteamTruck.TabIndex = 20
		'
		'ckCarts_SteamTruck
		'
		Me.ckCarts_SteamTruck.AutoSize = True
		Me.ckCarts_SteamTruck.Location = New System.Drawing.Point(350, 110)
		Me.ckCarts_SteamTruck.Name = "ckCarts_SteamTruck"
		Me.ckCarts_SteamTruck.Size = New System.Drawing.Size(86, 17)
		Me.ckCarts_SteamTruck.TabIndex = 21
		Me.ckCarts_SteamTruck.Text = "Apply slots"
		Me.ckCarts_SteamTruck.UseVisualStyleBackColor = True
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(10, 136)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(36, 13)
		Me.Label11.TabIndex = 22
		Me.Label11.Text = "Truck:"
		'
		'txtSlotsTruck
		'
		Me.txtSlotsTruck.Location = New System.Drawing.Point(130, 133)
		Me.txtSlotsTruck.Name = "txtSlotsTruck"
		Me.txtSlotsTruck.Size = New System.Drawing.Size(60, 20)
		Me.txtSlotsTruck.TabIndex = 23
		'
		'Label100
		'
		Me.Label100.AutoSize = True
		Me.Label100.Location = New System.Drawing.Point(200, 136)
		Me.Label100.Name = "Label100"
		Me.Label100.Size = New System.Drawing.Size(42, 13)
		Me.Label100.TabIndex = 24
		Me.Label100.Text = "Weight:"
		'
		'txtWeightTruck
		'
		Me.txtWeightTruck.Location = New System.Drawing.Point(250, 133)
		Me.txtWeightTruck.Name = "txtWeightTruck"
		Me.txtWeightTruck.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightTruck.TabIndex = 25
		'
		'ckCarts_Truck
		'
		Me.ckCarts_Truck.AutoSize = True
		Me.ckCarts_Truck.Location = New System.Drawing.Point(350, 134)
		Me.ckCarts_Truck.Name = "ckCarts_Truck"
		Me.ckCarts_Truck.Size = New System.Drawing.Size(86, 17)
		Me.ckCarts_Truck.TabIndex = 26
		Me.ckCarts_Truck.Text = "Apply slots"
		Me.ckCarts_Truck.UseVisualStyleBackColor = True
		'
		'ckWeightIndependently
		'
		Me.ckWeightIndependently.AutoSize = True
		Me.ckWeightIndependently.Location = New System.Drawing.Point(460, 38)
		Me.ckWeightIndependently.Name = "ckWeightIndependently"
		Me.ckWeightIndependently.Size = New System.Drawing.Size(140, 17)
		Me.ckWeightIndependently.TabIndex = 27
		Me.ckWeightIndependently.Text = "Weight independently"
		Me.ckWeightIndependently.UseVisualStyleBackColor = True
		'
		'btnCheckAllCarts
		'
		Me.btnCheckAllCarts.Location = New System.Drawing.Point(460, 62)
		Me.btnCheckAllCarts.Name = "btnCheckAllCarts"
		Me.btnCheckAllCarts.Size = New System.Drawing.Size(136, 24)
		Me.btnCheckAllCarts.TabIndex = 28
		Me.btnCheckAllCarts.Text = "Check all carts"
		Me.btnCheckAllCarts.UseVisualStyleBackColor = True
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Location = New System.Drawing.Point(460, 100)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(174, 13)
		Me.Label15.TabIndex = 29
		Me.Label15.Text = "Ticked carts get their slots."
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(10, 166)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(102, 13)
		Me.Label3.TabIndex = 30
		Me.Label3.Text = "Max Weight (all):"
		'
		'txtWeightCarts
		'
		Me.txtWeightCarts.Location = New System.Drawing.Point(130, 163)
		Me.txtWeightCarts.Name = "txtWeightCarts"
		Me.txtWeightCarts.Size = New System.Drawing.Size(120, 20)
		Me.txtWeightCarts.TabIndex = 31
		'
		'ckCarts_Maximum
		'
		Me.ckCarts_Maximum.AutoSize = True
		Me.ckCarts_Maximum.Location = New System.Drawing.Point(260, 164)
		Me.ckCarts_Maximum.Name = "ckCarts_Maximum"
		Me.ckCarts_Maximum.Size = New System.Drawing.Size(260, 17)
		Me.ckCarts_Maximum.TabIndex = 32
		Me.ckCarts_Maximum.Text = "Apply the weight to the carts and trucks"
		Me.ckCarts_Maximum.UseVisualStyleBackColor = True
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.txtWeightSkidSteer)
		Me.GroupBox6.Controls.Add(Me.Label19)
		Me.GroupBox6.Controls.Add(Me.txtSlotsSkidSteer)
		Me.GroupBox6.Controls.Add(Me.Label20)
		Me.GroupBox6.Controls.Add(Me.Label18)
		Me.GroupBox6.Controls.Add(Me.ckSkidSteer)
		Me.GroupBox6.Location = New System.Drawing.Point(8, 206)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(198, 104)
		Me.GroupBox6.TabIndex = 1
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Skid Steer"
		'
		'ckSkidSteer
		'
		Me.ckSkidSteer.AutoSize = True
		Me.ckSkidSteer.Location = New System.Drawing.Point(10, 18)
		Me.ckSkidSteer.Name = "ckSkidSteer"
		Me.ckSkidSteer.Size = New System.Drawing.Size(50, 17)
		Me.ckSkidSteer.TabIndex = 0
		Me.ckSkidSteer.Text = "Apply"
		Me.ckSkidSteer.UseVisualStyleBackColor = True
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Location = New System.Drawing.Point(80, 20)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(78, 13)
		Me.Label18.TabIndex = 1
		Me.Label18.Text = "(its storage)"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Location = New System.Drawing.Point(10, 46)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(36, 13)
		Me.Label20.TabIndex = 2
		Me.Label20.Text = "Slots:"
		'
		'txtSlotsSkidSteer
		'
		Me.txtSlotsSkidSteer.Location = New System.Drawing.Point(90, 43)
		Me.txtSlotsSkidSteer.Name = "txtSlotsSkidSteer"
		Me.txtSlotsSkidSteer.Size = New System.Drawing.Size(90, 20)
		Me.txtSlotsSkidSteer.TabIndex = 3
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.Location = New System.Drawing.Point(10, 72)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(66, 13)
		Me.Label19.TabIndex = 4
		Me.Label19.Text = "Max Weight:"
		'
		'txtWeightSkidSteer
		'
		Me.txtWeightSkidSteer.Location = New System.Drawing.Point(90, 69)
		Me.txtWeightSkidSteer.Name = "txtWeightSkidSteer"
		Me.txtWeightSkidSteer.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightSkidSteer.TabIndex = 5
		'
		'GroupBox7
		'
		Me.GroupBox7.Controls.Add(Me.txtWeightExcavator)
		Me.GroupBox7.Controls.Add(Me.Label23)
		Me.GroupBox7.Controls.Add(Me.txtSlotsExcavator)
		Me.GroupBox7.Controls.Add(Me.Label21)
		Me.GroupBox7.Controls.Add(Me.Label22)
		Me.GroupBox7.Controls.Add(Me.ckExcavator)
		Me.GroupBox7.Location = New System.Drawing.Point(212, 206)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(198, 104)
		Me.GroupBox7.TabIndex = 2
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Excavator"
		'
		'ckExcavator
		'
		Me.ckExcavator.AutoSize = True
		Me.ckExcavator.Location = New System.Drawing.Point(10, 18)
		Me.ckExcavator.Name = "ckExcavator"
		Me.ckExcavator.Size = New System.Drawing.Size(50, 17)
		Me.ckExcavator.TabIndex = 0
		Me.ckExcavator.Text = "Apply"
		Me.ckExcavator.UseVisualStyleBackColor = True
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Location = New System.Drawing.Point(80, 20)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(78, 13)
		Me.Label22.TabIndex = 1
		Me.Label22.Text = "(its storage)"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Location = New System.Drawing.Point(10, 46)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(36, 13)
		Me.Label21.TabIndex = 2
		Me.Label21.Text = "Slots:"
		'
		'txtSlotsExcavator
		'
		Me.txtSlotsExcavator.Location = New System.Drawing.Point(90, 43)
		Me.txtSlotsExcavator.Name = "txtSlotsExcavator"
		Me.txtSlotsExcavator.Size = New System.Drawing.Size(90, 20)
		Me.txtSlotsExcavator.TabIndex = 3
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Location = New System.Drawing.Point(10, 72)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(66, 13)
		Me.Label23.TabIndex = 4
		Me.Label23.Text = "Max Weight:"
		'
		'txtWeightExcavator
		'
		Me.txtWeightExcavator.Location = New System.Drawing.Point(90, 69)
		Me.txtWeightExcavator.Name = "txtWeightExcavator"
		Me.txtWeightExcavator.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightExcavator.TabIndex = 5
		'
		'GroupBox16
		'
		Me.GroupBox16.Controls.Add(Me.PictureBox9)
		Me.GroupBox16.Controls.Add(Me.txtWeightSteamTractor)
		Me.GroupBox16.Controls.Add(Me.Label81)
		Me.GroupBox16.Controls.Add(Me.txtSlotsSteamTractor)
		Me.GroupBox16.Controls.Add(Me.Label79)
		Me.GroupBox16.Controls.Add(Me.Label80)
		Me.GroupBox16.Controls.Add(Me.ckSteamTractor)
		Me.GroupBox16.Location = New System.Drawing.Point(416, 206)
		Me.GroupBox16.Name = "GroupBox16"
		Me.GroupBox16.Size = New System.Drawing.Size(198, 104)
		Me.GroupBox16.TabIndex = 3
		Me.GroupBox16.TabStop = False
		Me.GroupBox16.Text = "Steam Tractor"
		'
		'ckSteamTractor
		'
		Me.ckSteamTractor.AutoSize = True
		Me.ckSteamTractor.Location = New System.Drawing.Point(10, 18)
		Me.ckSteamTractor.Name = "ckSteamTractor"
		Me.ckSteamTractor.Size = New System.Drawing.Size(50, 17)
		Me.ckSteamTractor.TabIndex = 0
		Me.ckSteamTractor.Text = "Apply"
		Me.ckSteamTractor.UseVisualStyleBackColor = True
		'
		'Label80
		'
		Me.Label80.AutoSize = True
		Me.Label80.Location = New System.Drawing.Point(80, 20)
		Me.Label80.Name = "Label80"
		Me.Label80.Size = New System.Drawing.Size(78, 13)
		Me.Label80.TabIndex = 1
		Me.Label80.Text = "(its storage)"
		'
		'Label79
		'
		Me.Label79.AutoSize = True
		Me.Label79.Location = New System.Drawing.Point(10, 46)
		Me.Label79.Name = "Label79"
		Me.Label79.Size = New System.Drawing.Size(36, 13)
		Me.Label79.TabIndex = 2
		Me.Label79.Text = "Slots:"
		'
		'txtSlotsSteamTractor
		'
		Me.txtSlotsSteamTractor.Location = New System.Drawing.Point(90, 43)
		Me.txtSlotsSteamTractor.Name = "txtSlotsSteamTractor"
		Me.txtSlotsSteamTractor.Size = New System.Drawing.Size(90, 20)
		Me.txtSlotsSteamTractor.TabIndex = 3
		'
		'Label81
		'
		Me.Label81.AutoSize = True
		Me.Label81.Location = New System.Drawing.Point(10, 72)
		Me.Label81.Name = "Label81"
		Me.Label81.Size = New System.Drawing.Size(66, 13)
		Me.Label81.TabIndex = 4
		Me.Label81.Text = "Max Weight:"
		'
		'txtWeightSteamTractor
		'
		Me.txtWeightSteamTractor.Location = New System.Drawing.Point(90, 69)
		Me.txtWeightSteamTractor.Name = "txtWeightSteamTractor"
		Me.txtWeightSteamTractor.Size = New System.Drawing.Size(90, 20)
		Me.txtWeightSteamTractor.TabIndex = 5
		'
		'PictureBox9
		'
		Me.PictureBox9.Location = New System.Drawing.Point(166, 14)
		Me.PictureBox9.Name = "PictureBox9"
		Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox9.TabIndex = 6
		Me.PictureBox9.TabStop = False
		'
		'GroupBox17
		'
		Me.GroupBox17.Controls.Add(Me.Label94)
		Me.GroupBox17.Controls.Add(Me.txtRangeSteamTractor)
		Me.GroupBox17.Controls.Add(Me.Label83)
		Me.GroupBox17.Controls.Add(Me.Label93)
		Me.GroupBox17.Controls.Add(Me.txtRangeExcavator)
		Me.GroupBox17.Controls.Add(Me.Label84)
		Me.GroupBox17.Controls.Add(Me.Label92)
		Me.GroupBox17.Controls.Add(Me.txtRangeSkidSteer)
		Me.GroupBox17.Controls.Add(Me.Label85)
		Me.GroupBox17.Controls.Add(Me.Label91)
		Me.GroupBox17.Controls.Add(Me.txtRangeTruck)
		Me.GroupBox17.Controls.Add(Me.Label71)
		Me.GroupBox17.Controls.Add(Me.Label90)
		Me.GroupBox17.Controls.Add(Me.txtRangeSteamTruck)
		Me.GroupBox17.Controls.Add(Me.Label72)
		Me.GroupBox17.Controls.Add(Me.Label89)
		Me.GroupBox17.Controls.Add(Me.txtRangePoweredCart)
		Me.GroupBox17.Controls.Add(Me.Label73)
		Me.GroupBox17.Controls.Add(Me.Label88)
		Me.GroupBox17.Controls.Add(Me.txtRangeWoodCart)
		Me.GroupBox17.Controls.Add(Me.Label75)
		Me.GroupBox17.Controls.Add(Me.Label87)
		Me.GroupBox17.Controls.Add(Me.txtRangeSmallWoodCart)
		Me.GroupBox17.Controls.Add(Me.Label77)
		Me.GroupBox17.Controls.Add(Me.Label86)
		Me.GroupBox17.Controls.Add(Me.ckVehicleRange)
		Me.GroupBox17.Location = New System.Drawing.Point(8, 314)
		Me.GroupBox17.Name = "GroupBox17"
		Me.GroupBox17.Size = New System.Drawing.Size(606, 100)
		Me.GroupBox17.TabIndex = 4
		Me.GroupBox17.TabStop = False
		Me.GroupBox17.Text = "Vehicle Link Range"
		'
		'ckVehicleRange
		'
		Me.ckVehicleRange.AutoSize = True
		Me.ckVehicleRange.Location = New System.Drawing.Point(10, 18)
		Me.ckVehicleRange.Name = "ckVehicleRange"
		Me.ckVehicleRange.Size = New System.Drawing.Size(50, 17)
		Me.ckVehicleRange.TabIndex = 0
		Me.ckVehicleRange.Text = "Apply"
		Me.ckVehicleRange.UseVisualStyleBackColor = True
		'
		'Label86
		'
		Me.Label86.AutoSize = True
		Me.Label86.Location = New System.Drawing.Point(80, 20)
		Me.Label86.Name = "Label86"
		Me.Label86.Size = New System.Drawing.Size(474, 13)
		Me.Label86.TabIndex = 1
		Me.Label86.Text = "Range of each vehicle in tiles (a value that is not a number removes the link):"
		'
		'Label77
		'
		Me.Label77.AutoSize = True
		Me.Label77.Location = New System.Drawing.Point(8, 46)
		Me.Label77.Name = "Label77"
		Me.Label77.Size = New System.Drawing.Size(96, 13)
		Me.Label77.TabIndex = 2
		Me.Label77.Text = "Small Wood Cart:"
		'
		'txtRangeSmallWoodCart
		'
		Me.txtRangeSmallWoodCart.Location = New System.Drawing.Point(102, 43)
		Me.txtRangeSmallWoodCart.Name = "txtRangeSmallWoodCart"
		Me.txtRangeSmallWoodCart.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeSmallWoodCart.TabIndex = 3
		'
		'Label87
		'
		Me.Label87.AutoSize = True
		Me.Label87.Location = New System.Drawing.Point(132, 46)
		Me.Label87.Name = "Label87"
		Me.Label87.Size = New System.Drawing.Size(30, 13)
		Me.Label87.TabIndex = 4
		Me.Label87.Text = "tiles"
		'
		'Label75
		'
		Me.Label75.AutoSize = True
		Me.Label75.Location = New System.Drawing.Point(158, 46)
		Me.Label75.Name = "Label75"
		Me.Label75.Size = New System.Drawing.Size(60, 13)
		Me.Label75.TabIndex = 5
		Me.Label75.Text = "Wood Cart:"
		'
		'txtRangeWoodCart
		'
		Me.txtRangeWoodCart.Location = New System.Drawing.Point(252, 43)
		Me.txtRangeWoodCart.Name = "txtRangeWoodCart"
		Me.txtRangeWoodCart.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeWoodCart.TabIndex = 6
		'
		'Label88
		'
		Me.Label88.AutoSize = True
		Me.Label88.Location = New System.Drawing.Point(282, 46)
		Me.Label88.Name = "Label88"
		Me.Label88.Size = New System.Drawing.Size(30, 13)
		Me.Label88.TabIndex = 7
		Me.Label88.Text = "tiles"
		'
		'Label73
		'
		Me.Label73.AutoSize = True
		Me.Label73.Location = New System.Drawing.Point(308, 46)
		Me.Label73.Name = "Label73"
		Me.Label73.Size = New System.Drawing.Size(78, 13)
		Me.Label73.TabIndex = 8
		Me.Label73.Text = "Powered Cart:"
		'
		'txtRangePoweredCart
		'
		Me.txtRangePoweredCart.Location = New System.Drawing.Point(402, 43)
		Me.txtRangePoweredCart.Name = "txtRangePoweredCart"
		Me.txtRangePoweredCart.Size = New System.Drawing.Size(28, 20)
		Me.txtRangePoweredCart.TabIndex = 9
		'
		'Label89
		'
		Me.Label89.AutoSize = True
		Me.Label89.Location = New System.Drawing.Point(432, 46)
		Me.Label89.Name = "Label89"
		Me.Label89.Size = New System.Drawing.Size(30, 13)
		Me.Label89.TabIndex = 10
		Me.Label89.Text = "tiles"
		'
		'Label72
		'
		Me.Label72.AutoSize = True
		Me.Label72.Location = New System.Drawing.Point(458, 46)
		Me.Label72.Name = "Label72"
		Me.Label72.Size = New System.Drawing.Size(72, 13)
		Me.Label72.TabIndex = 11
		Me.Label72.Text = "Steam Truck:"
		'
		'txtRangeSteamTruck
		'
		Me.txtRangeSteamTruck.Location = New System.Drawing.Point(552, 43)
		Me.txtRangeSteamTruck.Name = "txtRangeSteamTruck"
		Me.txtRangeSteamTruck.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeSteamTruck.TabIndex = 12
		'
		'Label90
		'
		Me.Label90.AutoSize = True
		Me.Label90.Location = New System.Drawing.Point(582, 46)
		Me.Label90.Name = "Label90"
		Me.Label90.Size = New System.Drawing.Size(30, 13)
		Me.Label90.TabIndex = 13
		Me.Label90.Text = "tiles"
		'
		'Label71
		'
		Me.Label71.AutoSize = True
		Me.Label71.Location = New System.Drawing.Point(8, 72)
		Me.Label71.Name = "Label71"
		Me.Label71.Size = New System.Drawing.Size(36, 13)
		Me.Label71.TabIndex = 14
		Me.Label71.Text = "Truck:"
		'
		'txtRangeTruck
		'
		Me.txtRangeTruck.Location = New System.Drawing.Point(102, 69)
		Me.txtRangeTruck.Name = "txtRangeTruck"
		Me.txtRangeTruck.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeTruck.TabIndex = 15
		'
		'Label91
		'
		Me.Label91.AutoSize = True
		Me.Label91.Location = New System.Drawing.Point(132, 72)
		Me.Label91.Name = "Label91"
		Me.Label91.Size = New System.Drawing.Size(30, 13)
		Me.Label91.TabIndex = 16
		Me.Label91.Text = "tiles"
		'
		'Label85
		'
		Me.Label85.AutoSize = True
		Me.Label85.Location = New System.Drawing.Point(158, 72)
		Me.Label85.Name = "Label85"
		Me.Label85.Size = New System.Drawing.Size(66, 13)
		Me.Label85.TabIndex = 17
		Me.Label85.Text = "Skid Steer:"
		'
		'txtRangeSkidSteer
		'
		Me.txtRangeSkidSteer.Location = New System.Drawing.Point(252, 69)
		Me.txtRangeSkidSteer.Name = "txtRangeSkidSteer"
		Me.txtRangeSkidSteer.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeSkidSteer.TabIndex = 18
		'
		'Label92
		'
		Me.Label92.AutoSize = True
		Me.Label92.Location = New System.Drawing.Point(282, 72)
		Me.Label92.Name = "Label92"
		Me.Label92.Size = New System.Drawing.Size(30, 13)
		Me.Label92.TabIndex = 19
		Me.Label92.Text = "tiles"
		'
		'Label84
		'
		Me.Label84.AutoSize = True
		Me.Label84.Location = New System.Drawing.Point(308, 72)
		Me.Label84.Name = "Label84"
		Me.Label84.Size = New System.Drawing.Size(60, 13)
		Me.Label84.TabIndex = 20
		Me.Label84.Text = "Excavator:"
		'
		'txtRangeExcavator
		'
		Me.txtRangeExcavator.Location = New System.Drawing.Point(402, 69)
		Me.txtRangeExcavator.Name = "txtRangeExcavator"
		Me.txtRangeExcavator.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeExcavator.TabIndex = 21
		'
		'Label93
		'
		Me.Label93.AutoSize = True
		Me.Label93.Location = New System.Drawing.Point(432, 72)
		Me.Label93.Name = "Label93"
		Me.Label93.Size = New System.Drawing.Size(30, 13)
		Me.Label93.TabIndex = 22
		Me.Label93.Text = "tiles"
		'
		'Label83
		'
		Me.Label83.AutoSize = True
		Me.Label83.Location = New System.Drawing.Point(458, 72)
		Me.Label83.Name = "Label83"
		Me.Label83.Size = New System.Drawing.Size(84, 13)
		Me.Label83.TabIndex = 23
		Me.Label83.Text = "Steam Tractor:"
		'
		'txtRangeSteamTractor
		'
		Me.txtRangeSteamTractor.Location = New System.Drawing.Point(552, 69)
		Me.txtRangeSteamTractor.Name = "txtRangeSteamTractor"
		Me.txtRangeSteamTractor.Size = New System.Drawing.Size(28, 20)
		Me.txtRangeSteamTractor.TabIndex = 24
		'
		'Label94
		'
		Me.Label94.AutoSize = True
		Me.Label94.Location = New System.Drawing.Point(582, 72)
		Me.Label94.Name = "Label94"
		Me.Label94.Size = New System.Drawing.Size(30, 13)
		Me.Label94.TabIndex = 25
		Me.Label94.Text = "tiles"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.Location = New System.Drawing.Point(10, 12)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(144, 13)
		Me.Label27.TabIndex = 0
		Me.Label27.Text = "Default Stockpile Slots:"
		'
		'txtDefaultStockpileSlots
		'
		Me.txtDefaultStockpileSlots.Location = New System.Drawing.Point(150, 9)
		Me.txtDefaultStockpileSlots.Name = "txtDefaultStockpileSlots"
		Me.txtDefaultStockpileSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtDefaultStockpileSlots.TabIndex = 1
		'
		'ckApplyDefaultStockpileSlots
		'
		Me.ckApplyDefaultStockpileSlots.AutoSize = True
		Me.ckApplyDefaultStockpileSlots.Location = New System.Drawing.Point(230, 10)
		Me.ckApplyDefaultStockpileSlots.Name = "ckApplyDefaultStockpileSlots"
		Me.ckApplyDefaultStockpileSlots.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyDefaultStockpileSlots.TabIndex = 2
		Me.ckApplyDefaultStockpileSlots.Text = "Apply"
		Me.ckApplyDefaultStockpileSlots.UseVisualStyleBackColor = True
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.Location = New System.Drawing.Point(10, 40)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(96, 13)
		Me.Label28.TabIndex = 3
		Me.Label28.Text = "Stockpile Range:"
		'
		'txtStockpileRange
		'
		Me.txtStockpileRange.Location = New System.Drawing.Point(150, 37)
		Me.txtStockpileRange.Name = "txtStockpileRange"
		Me.txtStockpileRange.Size = New System.Drawing.Size(70, 20)
		Me.txtStockpileRange.TabIndex = 4
		'
		'ckApplyStockpileRange
		'
		Me.ckApplyStockpileRange.AutoSize = True
		Me.ckApplyStockpileRange.Location = New System.Drawing.Point(230, 38)
		Me.ckApplyStockpileRange.Name = "ckApplyStockpileRange"
		Me.ckApplyStockpileRange.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyStockpileRange.TabIndex = 5
		Me.ckApplyStockpileRange.Text = "Apply"
		Me.ckApplyStockpileRange.UseVisualStyleBackColor = True
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.Location = New System.Drawing.Point(10, 68)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(108, 13)
		Me.Label29.TabIndex = 6
		Me.Label29.Text = "Storage Box Range:"
		'
		'txtStorageBoxRange
		'
		Me.txtStorageBoxRange.Location = New System.Drawing.Point(150, 65)
		Me.txtStorageBoxRange.Name = "txtStorageBoxRange"
		Me.txtStorageBoxRange.Size = New System.Drawing.Size(70, 20)
		Me.txtStorageBoxRange.TabIndex = 7
		'
		'ckApplyStorageBoxRange
		'
		Me.ckApplyStorageBoxRange.AutoSize = True
		Me.ckApplyStorageBoxRange.Location = New System.Drawing.Point(230, 66)
		Me.ckApplyStorageBoxRange.Name = "ckApplyStorageBoxRange"
		Me.ckApplyStorageBoxRange.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyStorageBoxRange.TabIndex = 8
		Me.ckApplyStorageBoxRange.Text = "Apply"
		Me.ckApplyStorageBoxRange.UseVisualStyleBackColor = True
		'
		'GroupBox8
		'
		Me.GroupBox8.Controls.Add(Me.Label36)
		Me.GroupBox8.Controls.Add(Me.txtLargeLumberStockpileSlots)
		Me.GroupBox8.Controls.Add(Me.Label35)
		Me.GroupBox8.Controls.Add(Me.Label40)
		Me.GroupBox8.Controls.Add(Me.txtLumberStockpileSlots)
		Me.GroupBox8.Controls.Add(Me.Label34)
		Me.GroupBox8.Controls.Add(Me.Label39)
		Me.GroupBox8.Controls.Add(Me.txtNormalStockpileSlots)
		Me.GroupBox8.Controls.Add(Me.Label33)
		Me.GroupBox8.Controls.Add(Me.Label38)
		Me.GroupBox8.Controls.Add(Me.txtSmallStockpileSlots)
		Me.GroupBox8.Controls.Add(Me.Label32)
		Me.GroupBox8.Controls.Add(Me.Label37)
		Me.GroupBox8.Controls.Add(Me.txtTinyStockpileSlots)
		Me.GroupBox8.Controls.Add(Me.Label31)
		Me.GroupBox8.Controls.Add(Me.ckApplyStockpileSlots)
		Me.GroupBox8.Location = New System.Drawing.Point(8, 96)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Size = New System.Drawing.Size(300, 176)
		Me.GroupBox8.TabIndex = 9
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = "Stockpile Slots"
		'
		'ckApplyStockpileSlots
		'
		Me.ckApplyStockpileSlots.AutoSize = True
		Me.ckApplyStockpileSlots.Location = New System.Drawing.Point(10, 18)
		Me.ckApplyStockpileSlots.Name = "ckApplyStockpileSlots"
		Me.ckApplyStockpileSlots.Size = New System.Drawing.Size(50, 17)
		Me.ckApplyStockpileSlots.TabIndex = 0
		Me.ckApplyStockpileSlots.Text = "Apply"
		Me.ckApplyStockpileSlots.UseVisualStyleBackColor = True
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Location = New System.Drawing.Point(10, 46)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(90, 13)
		Me.Label31.TabIndex = 1
		Me.Label31.Text = "Tiny Stockpile:"
		'
		'txtTinyStockpileSlots
		'
		Me.txtTinyStockpileSlots.Location = New System.Drawing.Point(150, 43)
		Me.txtTinyStockpileSlots.Name = "txtTinyStockpileSlots"
		Me.txtTinyStockpileSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtTinyStockpileSlots.TabIndex = 2
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.Location = New System.Drawing.Point(226, 46)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(30, 13)
		Me.Label37.TabIndex = 3
		Me.Label37.Text = "slots"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Location = New System.Drawing.Point(10, 71)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(96, 13)
		Me.Label32.TabIndex = 4
		Me.Label32.Text = "Small Stockpile:"
		'
		'txtSmallStockpileSlots
		'
		Me.txtSmallStockpileSlots.Location = New System.Drawing.Point(150, 68)
		Me.txtSmallStockpileSlots.Name = "txtSmallStockpileSlots"
		Me.txtSmallStockpileSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtSmallStockpileSlots.TabIndex = 5
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.Location = New System.Drawing.Point(226, 71)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(30, 13)
		Me.Label38.TabIndex = 6
		Me.Label38.Text = "slots"
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.Location = New System.Drawing.Point(10, 96)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(60, 13)
		Me.Label33.TabIndex = 7
		Me.Label33.Text = "Stockpile:"
		'
		'txtNormalStockpileSlots
		'
		Me.txtNormalStockpileSlots.Location = New System.Drawing.Point(150, 93)
		Me.txtNormalStockpileSlots.Name = "txtNormalStockpileSlots"
		Me.txtNormalStockpileSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtNormalStockpileSlots.TabIndex = 8
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.Location = New System.Drawing.Point(226, 96)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(30, 13)
		Me.Label39.TabIndex = 9
		Me.Label39.Text = "slots"
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.Location = New System.Drawing.Point(10, 121)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(102, 13)
		Me.Label34.TabIndex = 10
		Me.Label34.Text = "Lumber Stockpile:"
		'
		'txtLumberStockpileSlots
		'
		Me.txtLumberStockpileSlots.Location = New System.Drawing.Point(150, 118)
		Me.txtLumberStockpileSlots.Name = "txtLumberStockpileSlots"
		Me.txtLumberStockpileSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtLumberStockpileSlots.TabIndex = 11
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.Location = New System.Drawing.Point(226, 121)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(30, 13)
		Me.Label40.TabIndex = 12
		Me.Label40.Text = "slots"
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.Location = New System.Drawing.Point(10, 146)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(138, 13)
		Me.Label35.TabIndex = 13
		Me.Label35.Text = "Large Lumber Stockpile:"
		'
		'txtLargeLumberStockpileSlots
		'
		Me.txtLargeLumberStockpileSlots.Location = New System.Drawing.Point(150, 143)
		Me.txtLargeLumberStockpileSlots.Name = "txtLargeLumberStockpileSlots"
		Me.txtLargeLumberStockpileSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtLargeLumberStockpileSlots.TabIndex = 14
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.Location = New System.Drawing.Point(226, 146)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(30, 13)
		Me.Label36.TabIndex = 15
		Me.Label36.Text = "slots"
		'
		'GroupBox18
		'
		Me.GroupBox18.Controls.Add(Me.Label96)
		Me.GroupBox18.Controls.Add(Me.ckRangeCraftingStations)
		Me.GroupBox18.Controls.Add(Me.txtRangeCraftingStations)
		Me.GroupBox18.Controls.Add(Me.Label30)
		Me.GroupBox18.Location = New System.Drawing.Point(8, 278)
		Me.GroupBox18.Name = "GroupBox18"
		Me.GroupBox18.Size = New System.Drawing.Size(300, 56)
		Me.GroupBox18.TabIndex = 10
		Me.GroupBox18.TabStop = False
		Me.GroupBox18.Text = "Crafting Stations"
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Location = New System.Drawing.Point(10, 24)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(66, 13)
		Me.Label30.TabIndex = 0
		Me.Label30.Text = "Link Range:"
		'
		'txtRangeCraftingStations
		'
		Me.txtRangeCraftingStations.Location = New System.Drawing.Point(90, 21)
		Me.txtRangeCraftingStations.Name = "txtRangeCraftingStations"
		Me.txtRangeCraftingStations.Size = New System.Drawing.Size(60, 20)
		Me.txtRangeCraftingStations.TabIndex = 1
		'
		'ckRangeCraftingStations
		'
		Me.ckRangeCraftingStations.AutoSize = True
		Me.ckRangeCraftingStations.Location = New System.Drawing.Point(210, 22)
		Me.ckRangeCraftingStations.Name = "ckRangeCraftingStations"
		Me.ckRangeCraftingStations.Size = New System.Drawing.Size(50, 17)
		Me.ckRangeCraftingStations.TabIndex = 2
		Me.ckRangeCraftingStations.Text = "Apply"
		Me.ckRangeCraftingStations.UseVisualStyleBackColor = True
		'
		'Label96
		'
		Me.Label96.AutoSize = True
		Me.Label96.Location = New System.Drawing.Point(156, 24)
		Me.Label96.Name = "Label96"
		Me.Label96.Size = New System.Drawing.Size(30, 13)
		Me.Label96.TabIndex = 3
		Me.Label96.Text = "tiles"
		'
		'GroupBox10
		'
		Me.GroupBox10.Controls.Add(Me.Label67)
		Me.GroupBox10.Controls.Add(Me.txtIceBoxSlots)
		Me.GroupBox10.Controls.Add(Me.Label70)
		Me.GroupBox10.Controls.Add(Me.Label64)
		Me.GroupBox10.Controls.Add(Me.txtPoweredStorageSilo)
		Me.GroupBox10.Controls.Add(Me.Label68)
		Me.GroupBox10.Controls.Add(Me.Label63)
		Me.GroupBox10.Controls.Add(Me.txtStorageSilo)
		Me.GroupBox10.Controls.Add(Me.Label69)
		Me.GroupBox10.Controls.Add(Me.ckApplySilos)
		Me.GroupBox10.Location = New System.Drawing.Point(316, 6)
		Me.GroupBox10.Name = "GroupBox10"
		Me.GroupBox10.Size = New System.Drawing.Size(298, 122)
		Me.GroupBox10.TabIndex = 11
		Me.GroupBox10.TabStop = False
		Me.GroupBox10.Text = "Silos and Ice Box"
		'
		'ckApplySilos
		'
		Me.ckApplySilos.AutoSize = True
		Me.ckApplySilos.Location = New System.Drawing.Point(10, 18)
		Me.ckApplySilos.Name = "ckApplySilos"
		Me.ckApplySilos.Size = New System.Drawing.Size(50, 17)
		Me.ckApplySilos.TabIndex = 0
		Me.ckApplySilos.Text = "Apply"
		Me.ckApplySilos.UseVisualStyleBackColor = True
		'
		'Label69
		'
		Me.Label69.AutoSize = True
		Me.Label69.Location = New System.Drawing.Point(10, 46)
		Me.Label69.Name = "Label69"
		Me.Label69.Size = New System.Drawing.Size(78, 13)
		Me.Label69.TabIndex = 1
		Me.Label69.Text = "Storage Silo:"
		'
		'txtStorageSilo
		'
		Me.txtStorageSilo.Location = New System.Drawing.Point(140, 43)
		Me.txtStorageSilo.Name = "txtStorageSilo"
		Me.txtStorageSilo.Size = New System.Drawing.Size(70, 20)
		Me.txtStorageSilo.TabIndex = 2
		'
		'Label63
		'
		Me.Label63.AutoSize = True
		Me.Label63.Location = New System.Drawing.Point(216, 46)
		Me.Label63.Name = "Label63"
		Me.Label63.Size = New System.Drawing.Size(30, 13)
		Me.Label63.TabIndex = 3
		Me.Label63.Text = "slots"
		'
		'Label68
		'
		Me.Label68.AutoSize = True
		Me.Label68.Location = New System.Drawing.Point(10, 70)
		Me.Label68.Name = "Label68"
		Me.Label68.Size = New System.Drawing.Size(126, 13)
		Me.Label68.TabIndex = 4
		Me.Label68.Text = "Powered Storage Silo:"
		'
		'txtPoweredStorageSilo
		'
		Me.txtPoweredStorageSilo.Location = New System.Drawing.Point(140, 67)
		Me.txtPoweredStorageSilo.Name = "txtPoweredStorageSilo"
		Me.txtPoweredStorageSilo.Size = New System.Drawing.Size(70, 20)
		Me.txtPoweredStorageSilo.TabIndex = 5
		'
		'Label64
		'
		Me.Label64.AutoSize = True
		Me.Label64.Location = New System.Drawing.Point(216, 70)
		Me.Label64.Name = "Label64"
		Me.Label64.Size = New System.Drawing.Size(30, 13)
		Me.Label64.TabIndex = 6
		Me.Label64.Text = "slots"
		'
		'Label70
		'
		Me.Label70.AutoSize = True
		Me.Label70.Location = New System.Drawing.Point(10, 94)
		Me.Label70.Name = "Label70"
		Me.Label70.Size = New System.Drawing.Size(48, 13)
		Me.Label70.TabIndex = 7
		Me.Label70.Text = "Ice Box:"
		'
		'txtIceBoxSlots
		'
		Me.txtIceBoxSlots.Location = New System.Drawing.Point(140, 91)
		Me.txtIceBoxSlots.Name = "txtIceBoxSlots"
		Me.txtIceBoxSlots.Size = New System.Drawing.Size(70, 20)
		Me.txtIceBoxSlots.TabIndex = 8
		'
		'Label67
		'
		Me.Label67.AutoSize = True
		Me.Label67.Location = New System.Drawing.Point(216, 94)
		Me.Label67.Name = "Label67"
		Me.Label67.Size = New System.Drawing.Size(30, 13)
		Me.Label67.TabIndex = 9
		Me.Label67.Text = "slots"
		'
		'GroupBox11
		'
		Me.GroupBox11.Controls.Add(Me.PictureBox5)
		Me.GroupBox11.Controls.Add(Me.rbSiloRestrDisable)
		Me.GroupBox11.Controls.Add(Me.rbSiloRestrEnable)
		Me.GroupBox11.Controls.Add(Me.Label62)
		Me.GroupBox11.Controls.Add(Me.ckSiloRestr)
		Me.GroupBox11.Controls.Add(Me.Label58)
		Me.GroupBox11.Controls.Add(Me.ckApplySiloRange)
		Me.GroupBox11.Controls.Add(Me.txtSiloRange)
		Me.GroupBox11.Controls.Add(Me.Label61)
		Me.GroupBox11.Location = New System.Drawing.Point(316, 134)
		Me.GroupBox11.Name = "GroupBox11"
		Me.GroupBox11.Size = New System.Drawing.Size(298, 124)
		Me.GroupBox11.TabIndex = 12
		Me.GroupBox11.TabStop = False
		Me.GroupBox11.Text = "Silo Range and Restriction"
		'
		'Label61
		'
		Me.Label61.AutoSize = True
		Me.Label61.Location = New System.Drawing.Point(10, 24)
		Me.Label61.Name = "Label61"
		Me.Label61.Size = New System.Drawing.Size(66, 13)
		Me.Label61.TabIndex = 0
		Me.Label61.Text = "Silo Range:"
		'
		'txtSiloRange
		'
		Me.txtSiloRange.Location = New System.Drawing.Point(100, 21)
		Me.txtSiloRange.Name = "txtSiloRange"
		Me.txtSiloRange.Size = New System.Drawing.Size(60, 20)
		Me.txtSiloRange.TabIndex = 1
		'
		'ckApplySiloRange
		'
		Me.ckApplySiloRange.AutoSize = True
		Me.ckApplySiloRange.Location = New System.Drawing.Point(210, 22)
		Me.ckApplySiloRange.Name = "ckApplySiloRange"
		Me.ckApplySiloRange.Size = New System.Drawing.Size(50, 17)
		Me.ckApplySiloRange.TabIndex = 2
		Me.ckApplySiloRange.Text = "Apply"
		Me.ckApplySiloRange.UseVisualStyleBackColor = True
		'
		'Label58
		'
		Me.Label58.AutoSize = True
		Me.Label58.Location = New System.Drawing.Point(166, 24)
		Me.Label58.Name = "Label58"
		Me.Label58.Size = New System.Drawing.Size(30, 13)
		Me.Label58.TabIndex = 3
		Me.Label58.Text = "tiles"
		'
		'ckSiloRestr
		'
		Me.ckSiloRestr.AutoSize = True
		Me.ckSiloRestr.Location = New System.Drawing.Point(10, 50)
		Me.ckSiloRestr.Name = "ckSiloRestr"
		Me.ckSiloRestr.Size = New System.Drawing.Size(128, 17)
		Me.ckSiloRestr.TabIndex = 4
		Me.ckSiloRestr.Text = "Change restriction"
		Me.ckSiloRestr.UseVisualStyleBackColor = True
		'
		'Label62
		'
		Me.Label62.AutoSize = True
		Me.Label62.Location = New System.Drawing.Point(10, 72)
		Me.Label62.Name = "Label62"
		Me.Label62.Size = New System.Drawing.Size(276, 13)
		Me.Label62.TabIndex = 5
		Me.Label62.Text = "Silos and ice boxes take only their own items:"
		'
		'rbSiloRestrEnable
		'
		Me.rbSiloRestrEnable.AutoSize = True
		Me.rbSiloRestrEnable.Location = New System.Drawing.Point(10, 92)
		Me.rbSiloRestrEnable.Name = "rbSiloRestrEnable"
		Me.rbSiloRestrEnable.Size = New System.Drawing.Size(56, 17)
		Me.rbSiloRestrEnable.TabIndex = 6
		Me.rbSiloRestrEnable.TabStop = True
		Me.rbSiloRestrEnable.Text = "Enable"
		Me.rbSiloRestrEnable.UseVisualStyleBackColor = True
		'
		'rbSiloRestrDisable
		'
		Me.rbSiloRestrDisable.AutoSize = True
		Me.rbSiloRestrDisable.Location = New System.Drawing.Point(120, 92)
		Me.rbSiloRestrDisable.Name = "rbSiloRestrDisable"
		Me.rbSiloRestrDisable.Size = New System.Drawing.Size(62, 17)
		Me.rbSiloRestrDisable.TabIndex = 7
		Me.rbSiloRestrDisable.TabStop = True
		Me.rbSiloRestrDisable.Text = "Disable"
		Me.rbSiloRestrDisable.UseVisualStyleBackColor = True
		'
		'PictureBox5
		'
		Me.PictureBox5.Location = New System.Drawing.Point(264, 48)
		Me.PictureBox5.Name = "PictureBox5"
		Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox5.TabIndex = 8
		Me.PictureBox5.TabStop = False
		'
		'btnLoadReceipe
		'
		Me.btnLoadReceipe.Location = New System.Drawing.Point(8, 8)
		Me.btnLoadReceipe.Name = "btnLoadReceipe"
		Me.btnLoadReceipe.Size = New System.Drawing.Size(120, 26)
		Me.btnLoadReceipe.TabIndex = 0
		Me.btnLoadReceipe.Text = "Load Food"
		Me.btnLoadReceipe.UseVisualStyleBackColor = True
		'
		'btnSaveReceipies
		'
		Me.btnSaveReceipies.Location = New System.Drawing.Point(136, 8)
		Me.btnSaveReceipies.Name = "btnSaveReceipies"
		Me.btnSaveReceipies.Size = New System.Drawing.Size(120, 26)
		Me.btnSaveReceipies.TabIndex = 1
		Me.btnSaveReceipies.Text = "Save Food"
		Me.btnSaveReceipies.UseVisualStyleBackColor = True
		'
		'dbReceipies
		'
		Me.dbReceipies.AllowUserToAddRows = False
		Me.dbReceipies.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.dbReceipies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbReceipies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FoodName, Me.FoodCarbs, Me.FoodFat, Me.FoodProtein, Me.FoodVitamins, Me.FoodCalories, Me.OrigCarbs, Me.OrigCalories})
		Me.dbReceipies.Location = New System.Drawing.Point(8, 40)
		Me.dbReceipies.Name = "dbReceipies"
		Me.dbReceipies.Size = New System.Drawing.Size(608, 426)
		Me.dbReceipies.TabIndex = 2
		'
		'FoodName
		'
		Me.FoodName.HeaderText = "Food"
		Me.FoodName.Name = "FoodName"
		Me.FoodName.ReadOnly = True
		'
		'FoodCarbs
		'
		Me.FoodCarbs.HeaderText = "Carbs"
		Me.FoodCarbs.Name = "FoodCarbs"
		'
		'FoodFat
		'
		Me.FoodFat.HeaderText = "Fat"
		Me.FoodFat.Name = "FoodFat"
		'
		'FoodProtein
		'
		Me.FoodProtein.HeaderText = "Protein"
		Me.FoodProtein.Name = "FoodProtein"
		'
		'FoodVitamins
		'
		Me.FoodVitamins.HeaderText = "Vitamins"
		Me.FoodVitamins.Name = "FoodVitamins"
		'
		'FoodCalories
		'
		Me.FoodCalories.HeaderText = "Calories"
		Me.FoodCalories.Name = "FoodCalories"
		'
		'OrigCarbs
		'
		Me.OrigCarbs.HeaderText = "OrigCarbs"
		Me.OrigCarbs.Name = "OrigCarbs"
		Me.OrigCarbs.Visible = False
		'
		'OrigCalories
		'
		Me.OrigCalories.HeaderText = "OrigCalories"
		Me.OrigCalories.Name = "OrigCalories"
		Me.OrigCalories.Visible = False
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.txtTypeOf)
		Me.Panel1.Controls.Add(Me.Label47)
		Me.Panel1.Controls.Add(Me.txtSKILLLEVEL)
		Me.Panel1.Controls.Add(Me.Label60)
		Me.Panel1.Controls.Add(Me.Label56)
		Me.Panel1.Controls.Add(Me.txtCraftingTime)
		Me.Panel1.Controls.Add(Me.Label59)
		Me.Panel1.Controls.Add(Me.txtCREATELABORCALORIES)
		Me.Panel1.Controls.Add(Me.Label44)
		Me.Panel1.Controls.Add(Me.txtOUTPUT)
		Me.Panel1.Controls.Add(Me.Label53)
		Me.Panel1.Controls.Add(Me.txtLOCALIZERDESCRIPTION)
		Me.Panel1.Controls.Add(Me.Label57)
		Me.Panel1.Controls.Add(Me.txtWEIGHT)
		Me.Panel1.Controls.Add(Me.Label45)
		Me.Panel1.Controls.Add(Me.txtCALORIES)
		Me.Panel1.Controls.Add(Me.Label52)
		Me.Panel1.Controls.Add(Me.txtVITAMINS)
		Me.Panel1.Controls.Add(Me.Label51)
		Me.Panel1.Controls.Add(Me.txtPROTEIN)
		Me.Panel1.Controls.Add(Me.Label50)
		Me.Panel1.Controls.Add(Me.txtFAT)
		Me.Panel1.Controls.Add(Me.Label49)
		Me.Panel1.Controls.Add(Me.txtCARBS)
		Me.Panel1.Controls.Add(Me.Label48)
		Me.Panel1.Controls.Add(Me.txtDISCRIPTION)
		Me.Panel1.Controls.Add(Me.Label46)
		Me.Panel1.Controls.Add(Me.txtTAG)
		Me.Panel1.Controls.Add(Me.Label43)
		Me.Panel1.Controls.Add(Me.txtDISPLAYNAME)
		Me.Panel1.Controls.Add(Me.Label42)
		Me.Panel1.Controls.Add(Me.txtFILENAME)
		Me.Panel1.Controls.Add(Me.Label54)
		Me.Panel1.Location = New System.Drawing.Point(8, 6)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(300, 462)
		Me.Panel1.TabIndex = 0
		'
		'Label54
		'
		Me.Label54.AutoSize = True
		Me.Label54.Location = New System.Drawing.Point(4, 12)
		Me.Label54.Name = "Label54"
		Me.Label54.Size = New System.Drawing.Size(60, 13)
		Me.Label54.TabIndex = 0
		Me.Label54.Text = "File Name:"
		'
		'txtFILENAME
		'
		Me.txtFILENAME.Location = New System.Drawing.Point(130, 9)
		Me.txtFILENAME.Name = "txtFILENAME"
		Me.txtFILENAME.Size = New System.Drawing.Size(160, 20)
		Me.txtFILENAME.TabIndex = 1
		'
		'Label42
		'
		Me.Label42.AutoSize = True
		Me.Label42.Location = New System.Drawing.Point(4, 38)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(78, 13)
		Me.Label42.TabIndex = 2
		Me.Label42.Text = "Display Name:"
		'
		'txtDISPLAYNAME
		'
		Me.txtDISPLAYNAME.Location = New System.Drawing.Point(130, 35)
		Me.txtDISPLAYNAME.Name = "txtDISPLAYNAME"
		Me.txtDISPLAYNAME.Size = New System.Drawing.Size(160, 20)
		Me.txtDISPLAYNAME.TabIndex = 3
		'
		'Label43
		'
		Me.Label43.AutoSize = True
		Me.Label43.Location = New System.Drawing.Point(4, 64)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(24, 13)
		Me.Label43.TabIndex = 4
		Me.Label43.Text = "Tag:"
		'
		'txtTAG
		'
		Me.txtTAG.Location = New System.Drawing.Point(130, 61)
		Me.txtTAG.Name = "txtTAG"
		Me.txtTAG.Size = New System.Drawing.Size(160, 20)
		Me.txtTAG.TabIndex = 5
		'
		'Label46
		'
		Me.Label46.AutoSize = True
		Me.Label46.Location = New System.Drawing.Point(4, 90)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(72, 13)
		Me.Label46.TabIndex = 6
		Me.Label46.Text = "Description:"
		'
		'txtDISCRIPTION
		'
		Me.txtDISCRIPTION.Location = New System.Drawing.Point(130, 87)
		Me.txtDISCRIPTION.Name = "txtDISCRIPTION"
		Me.txtDISCRIPTION.Size = New System.Drawing.Size(160, 20)
		Me.txtDISCRIPTION.TabIndex = 7
		'
		'Label48
		'
		Me.Label48.AutoSize = True
		Me.Label48.Location = New System.Drawing.Point(4, 116)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(36, 13)
		Me.Label48.TabIndex = 8
		Me.Label48.Text = "Carbs:"
		'
		'txtCARBS
		'
		Me.txtCARBS.Location = New System.Drawing.Point(130, 113)
		Me.txtCARBS.Name = "txtCARBS"
		Me.txtCARBS.Size = New System.Drawing.Size(160, 20)
		Me.txtCARBS.TabIndex = 9
		'
		'Label49
		'
		Me.Label49.AutoSize = True
		Me.Label49.Location = New System.Drawing.Point(4, 142)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(24, 13)
		Me.Label49.TabIndex = 10
		Me.Label49.Text = "Fat:"
		'
		'txtFAT
		'
		Me.txtFAT.Location = New System.Drawing.Point(130, 139)
		Me.txtFAT.Name = "txtFAT"
		Me.txtFAT.Size = New System.Drawing.Size(160, 20)
		Me.txtFAT.TabIndex = 11
		'
		'Label50
		'
		Me.Label50.AutoSize = True
		Me.Label50.Location = New System.Drawing.Point(4, 168)
		Me.Label50.Name = "Label50"
		Me.Label50.Size = New System.Drawing.Size(48, 13)
		Me.Label50.TabIndex = 12
		Me.Label50.Text = "Protein:"
		'
		'txtPROTEIN
		'
		Me.txtPROTEIN.Location = New System.Drawing.Point(130, 165)
		Me.txtPROTEIN.Name = "txtPROTEIN"
		Me.txtPROTEIN.Size = New System.Drawing.Size(160, 20)
		Me.txtPROTEIN.TabIndex = 13
		'
		'Label51
		'
		Me.Label51.AutoSize = True
		Me.Label51.Location = New System.Drawing.Point(4, 194)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(54, 13)
		Me.Label51.TabIndex = 14
		Me.Label51.Text = "Vitamins:"
		'
		'txtVITAMINS
		'
		Me.txtVITAMINS.Location = New System.Drawing.Point(130, 191)
		Me.txtVITAMINS.Name = "txtVITAMINS"
		Me.txtVITAMINS.Size = New System.Drawing.Size(160, 20)
		Me.txtVITAMINS.TabIndex = 15
		'
		'Label52
		'
		Me.Label52.AutoSize = True
		Me.Label52.Location = New System.Drawing.Point(4, 220)
		Me.Label52.Name = "Label52"
		Me.Label52.Size = New System.Drawing.Size(54, 13)
		Me.Label52.TabIndex = 16
		Me.Label52.Text = "Calories:"
		'
		'txtCALORIES
		'
		Me.txtCALORIES.Location = New System.Drawing.Point(130, 217)
		Me.txtCALORIES.Name = "txtCALORIES"
		Me.txtCALORIES.Size = New System.Drawing.Size(160, 20)
		Me.txtCALORIES.TabIndex = 17
		'
		'Label45
		'
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(4, 246)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(42, 13)
		Me.Label45.TabIndex = 18
		Me.Label45.Text = "Weight:"
		'
		'txtWEIGHT
		'
		Me.txtWEIGHT.Location = New System.Drawing.Point(130, 243)
		Me.txtWEIGHT.Name = "txtWEIGHT"
		Me.txtWEIGHT.Size = New System.Drawing.Size(160, 20)
		Me.txtWEIGHT.TabIndex = 19
		'
		'Label57
		'
		Me.Label57.AutoSize = True
		Me.Label57.Location = New System.Drawing.Point(4, 272)
		Me.Label57.Name = "Label57"
		Me.Label57.Size = New System.Drawing.Size(132, 13)
		Me.Label57.TabIndex = 20
		Me.Label57.Text = "Localized Description:"
		'
		'txtLOCALIZERDESCRIPTION
		'
		Me.txtLOCALIZERDESCRIPTION.Location = New System.Drawing.Point(130, 269)
		Me.txtLOCALIZERDESCRIPTION.Name = "txtLOCALIZERDESCRIPTION"
		Me.txtLOCALIZERDESCRIPTION.Size = New System.Drawing.Size(160, 20)
		Me.txtLOCALIZERDESCRIPTION.TabIndex = 21
		'
		'Label53
		'
		Me.Label53.AutoSize = True
		Me.Label53.Location = New System.Drawing.Point(4, 298)
		Me.Label53.Name = "Label53"
		Me.Label53.Size = New System.Drawing.Size(90, 13)
		Me.Label53.TabIndex = 22
		Me.Label53.Text = "Output (count):"
		'
		'txtOUTPUT
		'
		Me.txtOUTPUT.Location = New System.Drawing.Point(130, 295)
		Me.txtOUTPUT.Name = "txtOUTPUT"
		Me.txtOUTPUT.Size = New System.Drawing.Size(160, 20)
		Me.txtOUTPUT.TabIndex = 23
		'
		'Label44
		'
		Me.Label44.AutoSize = True
		Me.Label44.Location = New System.Drawing.Point(4, 324)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(90, 13)
		Me.Label44.TabIndex = 24
		Me.Label44.Text = "Labor Calories:"
		'
		'txtCREATELABORCALORIES
		'
		Me.txtCREATELABORCALORIES.Location = New System.Drawing.Point(130, 321)
		Me.txtCREATELABORCALORIES.Name = "txtCREATELABORCALORIES"
		Me.txtCREATELABORCALORIES.Size = New System.Drawing.Size(160, 20)
		Me.txtCREATELABORCALORIES.TabIndex = 25
		'
		'Label59
		'
		Me.Label59.AutoSize = True
		Me.Label59.Location = New System.Drawing.Point(4, 350)
		Me.Label59.Name = "Label59"
		Me.Label59.Size = New System.Drawing.Size(84, 13)
		Me.Label59.TabIndex = 26
		Me.Label59.Text = "Crafting Time:"
		'
		'txtCraftingTime
		'
		Me.txtCraftingTime.Location = New System.Drawing.Point(130, 347)
		Me.txtCraftingTime.Name = "txtCraftingTime"
		Me.txtCraftingTime.Size = New System.Drawing.Size(100, 20)
		Me.txtCraftingTime.TabIndex = 27
		'
		'Label56
		'
		Me.Label56.AutoSize = True
		Me.Label56.Location = New System.Drawing.Point(236, 350)
		Me.Label56.Name = "Label56"
		Me.Label56.Size = New System.Drawing.Size(42, 13)
		Me.Label56.TabIndex = 28
		Me.Label56.Text = "minutes"
		'
		'Label60
		'
		Me.Label60.AutoSize = True
		Me.Label60.Location = New System.Drawing.Point(4, 376)
		Me.Label60.Name = "Label60"
		Me.Label60.Size = New System.Drawing.Size(72, 13)
		Me.Label60.TabIndex = 29
		Me.Label60.Text = "Skill Level:"
		'
		'txtSKILLLEVEL
		'
		Me.txtSKILLLEVEL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.txtSKILLLEVEL.FormattingEnabled = True
		Me.txtSKILLLEVEL.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7"})
		Me.txtSKILLLEVEL.Location = New System.Drawing.Point(130, 373)
		Me.txtSKILLLEVEL.Name = "txtSKILLLEVEL"
		Me.txtSKILLLEVEL.Size = New System.Drawing.Size(60, 21)
		Me.txtSKILLLEVEL.TabIndex = 30
		'
		'Label47
		'
		Me.Label47.AutoSize = True
		Me.Label47.Location = New System.Drawing.Point(4, 402)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(102, 13)
		Me.Label47.TabIndex = 31
		Me.Label47.Text = "Crafting Station:"
		'
		'txtTypeOf
		'
		Me.txtTypeOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.txtTypeOf.FormattingEnabled = True
		Me.txtTypeOf.Items.AddRange(New Object() {"Campfire", "Mill", "Cast Iron Stove", "Bakery Oven", "Kitchen", "Stove"})
		Me.txtTypeOf.Location = New System.Drawing.Point(130, 399)
		Me.txtTypeOf.Name = "txtTypeOf"
		Me.txtTypeOf.Size = New System.Drawing.Size(160, 21)
		Me.txtTypeOf.TabIndex = 32
		'
		'btnLoadIngr
		'
		Me.btnLoadIngr.Location = New System.Drawing.Point(316, 6)
		Me.btnLoadIngr.Name = "btnLoadIngr"
		Me.btnLoadIngr.Size = New System.Drawing.Size(140, 26)
		Me.btnLoadIngr.TabIndex = 1
		Me.btnLoadIngr.Text = "Load Ingredients"
		Me.btnLoadIngr.UseVisualStyleBackColor = True
		'
		'Label55
		'
		Me.Label55.AutoSize = True
		Me.Label55.Location = New System.Drawing.Point(316, 40)
		Me.Label55.Name = "Label55"
		Me.Label55.Size = New System.Drawing.Size(270, 13)
		Me.Label55.TabIndex = 2
		Me.Label55.Text = "Tick the ingredients and give each an amount:"
		'
		'dbINGREDIENTS
		'
		Me.dbINGREDIENTS.AllowUserToAddRows = False
		Me.dbINGREDIENTS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbINGREDIENTS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IngrItem, Me.IngrAmount, Me.IngrApply, Me.ingITEMName})
		Me.dbINGREDIENTS.Location = New System.Drawing.Point(316, 58)
		Me.dbINGREDIENTS.Name = "dbINGREDIENTS"
		Me.dbINGREDIENTS.Size = New System.Drawing.Size(298, 360)
		Me.dbINGREDIENTS.TabIndex = 3
		'
		'IngrItem
		'
		Me.IngrItem.HeaderText = "Ingredient"
		Me.IngrItem.Name = "IngrItem"
		Me.IngrItem.ReadOnly = True
		'
		'IngrAmount
		'
		Me.IngrAmount.HeaderText = "Amount"
		Me.IngrAmount.Name = "IngrAmount"
		'
		'IngrApply
		'
		Me.IngrApply.HeaderText = "Use"
		Me.IngrApply.Name = "IngrApply"
		'
		'ingITEMName
		'
		Me.ingITEMName.HeaderText = "Item Class"
		Me.ingITEMName.Name = "ingITEMName"
		Me.ingITEMName.ReadOnly = True
		Me.ingITEMName.Visible = False
		'
		'btnCook
		'
		Me.btnCook.Location = New System.Drawing.Point(316, 426)
		Me.btnCook.Name = "btnCook"
		Me.btnCook.Size = New System.Drawing.Size(140, 32)
		Me.btnCook.TabIndex = 4
		Me.btnCook.Text = "Cook"
		Me.btnCook.UseVisualStyleBackColor = True
		'
		'Button2
		'
		Me.Button2.Location = New System.Drawing.Point(464, 426)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(150, 32)
		Me.Button2.TabIndex = 5
		Me.Button2.Text = "My Food"
		Me.Button2.UseVisualStyleBackColor = True
		'
		'btnLoadTools
		'
		Me.btnLoadTools.Location = New System.Drawing.Point(8, 8)
		Me.btnLoadTools.Name = "btnLoadTools"
		Me.btnLoadTools.Size = New System.Drawing.Size(120, 26)
		Me.btnLoadTools.TabIndex = 0
		Me.btnLoadTools.Text = "Load Tools"
		Me.btnLoadTools.UseVisualStyleBackColor = True
		'
		'btnDefaultDurability
		'
		Me.btnDefaultDurability.Location = New System.Drawing.Point(136, 8)
		Me.btnDefaultDurability.Name = "btnDefaultDurability"
		Me.btnDefaultDurability.Size = New System.Drawing.Size(140, 26)
		Me.btnDefaultDurability.TabIndex = 1
		Me.btnDefaultDurability.Text = "Default Durability"
		Me.btnDefaultDurability.UseVisualStyleBackColor = True
		'
		'btnSaveTools
		'
		Me.btnSaveTools.Location = New System.Drawing.Point(284, 8)
		Me.btnSaveTools.Name = "btnSaveTools"
		Me.btnSaveTools.Size = New System.Drawing.Size(120, 26)
		Me.btnSaveTools.TabIndex = 2
		Me.btnSaveTools.Text = "Save Tools"
		Me.btnSaveTools.UseVisualStyleBackColor = True
		'
		'Label65
		'
		Me.Label65.AutoSize = True
		Me.Label65.Location = New System.Drawing.Point(8, 40)
		Me.Label65.Name = "Label65"
		Me.Label65.Size = New System.Drawing.Size(384, 13)
		Me.Label65.TabIndex = 3
		Me.Label65.Text = "Durability: the tool lasts DurabilityMax divided by this number."
		'
		'Label66
		'
		Me.Label66.AutoSize = True
		Me.Label66.Location = New System.Drawing.Point(8, 56)
		Me.Label66.Name = "Label66"
		Me.Label66.Size = New System.Drawing.Size(390, 13)
		Me.Label66.TabIndex = 4
		Me.Label66.Text = "Only ticked tools are saved, into the overrides that Apply wrote."
		'
		'dbTools
		'
		Me.dbTools.AllowUserToAddRows = False
		Me.dbTools.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.dbTools.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbTools.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dbTool, Me.dbDurability, Me.dbApply})
		Me.dbTools.Location = New System.Drawing.Point(8, 76)
		Me.dbTools.Name = "dbTools"
		Me.dbTools.Size = New System.Drawing.Size(608, 390)
		Me.dbTools.TabIndex = 5
		'
		'dbTool
		'
		Me.dbTool.HeaderText = "Tool"
		Me.dbTool.Name = "dbTool"
		Me.dbTool.ReadOnly = True
		'
		'dbDurability
		'
		Me.dbDurability.HeaderText = "Durability"
		Me.dbDurability.Name = "dbDurability"
		'
		'dbApply
		'
		Me.dbApply.HeaderText = "Apply"
		Me.dbApply.Name = "dbApply"
		'
		'GroupBox12
		'
		Me.GroupBox12.Controls.Add(Me.GroupBox14)
		Me.GroupBox12.Controls.Add(Me.GroupBox13)
		Me.GroupBox12.Controls.Add(Me.PictureBox7)
		Me.GroupBox12.Location = New System.Drawing.Point(8, 6)
		Me.GroupBox12.Name = "GroupBox12"
		Me.GroupBox12.Size = New System.Drawing.Size(300, 214)
		Me.GroupBox12.TabIndex = 0
		Me.GroupBox12.TabStop = False
		Me.GroupBox12.Text = "Mining"
		'
		'PictureBox7
		'
		Me.PictureBox7.Location = New System.Drawing.Point(266, 10)
		Me.PictureBox7.Name = "PictureBox7"
		Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox7.TabIndex = 0
		Me.PictureBox7.TabStop = False
		'
		'GroupBox13
		'
		Me.GroupBox13.Controls.Add(Me.rbMineClickDisable)
		Me.GroupBox13.Controls.Add(Me.rbMineClickEnable)
		Me.GroupBox13.Controls.Add(Me.Label74)
		Me.GroupBox13.Controls.Add(Me.ckMineClick)
		Me.GroupBox13.Location = New System.Drawing.Point(8, 20)
		Me.GroupBox13.Name = "GroupBox13"
		Me.GroupBox13.Size = New System.Drawing.Size(284, 90)
		Me.GroupBox13.TabIndex = 1
		Me.GroupBox13.TabStop = False
		Me.GroupBox13.Text = "Mine with one click"
		'
		'ckMineClick
		'
		Me.ckMineClick.AutoSize = True
		Me.ckMineClick.Location = New System.Drawing.Point(10, 18)
		Me.ckMineClick.Name = "ckMineClick"
		Me.ckMineClick.Size = New System.Drawing.Size(56, 17)
		Me.ckMineClick.TabIndex = 0
		Me.ckMineClick.Text = "Change"
		Me.ckMineClick.UseVisualStyleBackColor = True
		'
		'Label74
		'
		Me.Label74.AutoSize = True
		Me.Label74.Location = New System.Drawing.Point(10, 40)
		Me.Label74.Name = "Label74"
		Me.Label74.Size = New System.Drawing.Size(156, 13)
		Me.Label74.TabIndex = 1
		Me.Label74.Text = "Blocks break with one hit:"
		'
		'rbMineClickEnable
		'
		Me.rbMineClickEnable.AutoSize = True
		Me.rbMineClickEnable.Location = New System.Drawing.Point(10, 60)
		Me.rbMineClickEnable.Name = "rbMineClickEnable"
		Me.rbMineClickEnable.Size = New System.Drawing.Size(56, 17)
		Me.rbMineClickEnable.TabIndex = 2
		Me.rbMineClickEnable.TabStop = True
		Me.rbMineClickEnable.Text = "Enable"
		Me.rbMineClickEnable.UseVisualStyleBackColor = True
		'
		'rbMineClickDisable
		'
		Me.rbMineClickDisable.AutoSize = True
		Me.rbMineClickDisable.Location = New System.Drawing.Point(120, 60)
		Me.rbMineClickDisable.Name = "rbMineClickDisable"
		Me.rbMineClickDisable.Size = New System.Drawing.Size(62, 17)
		Me.rbMineClickDisable.TabIndex = 3
		Me.rbMineClickDisable.TabStop = True
		Me.rbMineClickDisable.Text = "Disable"
		Me.rbMineClickDisable.UseVisualStyleBackColor = True
		'
		'GroupBox14
		'
		Me.GroupBox14.Controls.Add(Me.rbMineChunksDisable)
		Me.GroupBox14.Controls.Add(Me.rbMineChunksEnable)
		Me.GroupBox14.Controls.Add(Me.Label76)
		Me.GroupBox14.Controls.Add(Me.ckMineChunks)
		Me.GroupBox14.Location = New System.Drawing.Point(8, 116)
		Me.GroupBox14.Name = "GroupBox14"
		Me.GroupBox14.Size = New System.Drawing.Size(284, 90)
		Me.GroupBox14.TabIndex = 2
		Me.GroupBox14.TabStop = False
		Me.GroupBox14.Text = "Mining Chunks"
		'
		'ckMineChunks
		'
		Me.ckMineChunks.AutoSize = True
		Me.ckMineChunks.Location = New System.Drawing.Point(10, 18)
		Me.ckMineChunks.Name = "ckMineChunks"
		Me.ckMineChunks.Size = New System.Drawing.Size(56, 17)
		Me.ckMineChunks.TabIndex = 0
		Me.ckMineChunks.Text = "Change"
		Me.ckMineChunks.UseVisualStyleBackColor = True
		'
		'Label76
		'
		Me.Label76.AutoSize = True
		Me.Label76.Location = New System.Drawing.Point(10, 40)
		Me.Label76.Name = "Label76"
		Me.Label76.Size = New System.Drawing.Size(192, 13)
		Me.Label76.TabIndex = 1
		Me.Label76.Text = "Every hit gives chunks (rubble):"
		'
		'rbMineChunksEnable
		'
		Me.rbMineChunksEnable.AutoSize = True
		Me.rbMineChunksEnable.Location = New System.Drawing.Point(10, 60)
		Me.rbMineChunksEnable.Name = "rbMineChunksEnable"
		Me.rbMineChunksEnable.Size = New System.Drawing.Size(56, 17)
		Me.rbMineChunksEnable.TabIndex = 2
		Me.rbMineChunksEnable.TabStop = True
		Me.rbMineChunksEnable.Text = "Enable"
		Me.rbMineChunksEnable.UseVisualStyleBackColor = True
		'
		'rbMineChunksDisable
		'
		Me.rbMineChunksDisable.AutoSize = True
		Me.rbMineChunksDisable.Location = New System.Drawing.Point(120, 60)
		Me.rbMineChunksDisable.Name = "rbMineChunksDisable"
		Me.rbMineChunksDisable.Size = New System.Drawing.Size(62, 17)
		Me.rbMineChunksDisable.TabIndex = 3
		Me.rbMineChunksDisable.TabStop = True
		Me.rbMineChunksDisable.Text = "Disable"
		Me.rbMineChunksDisable.UseVisualStyleBackColor = True
		'
		'GroupBox15
		'
		Me.GroupBox15.Controls.Add(Me.rbDisableBigShovel)
		Me.GroupBox15.Controls.Add(Me.rbEnableBigShovel)
		Me.GroupBox15.Controls.Add(Me.Label78)
		Me.GroupBox15.Controls.Add(Me.ckBigShovel)
		Me.GroupBox15.Location = New System.Drawing.Point(8, 226)
		Me.GroupBox15.Name = "GroupBox15"
		Me.GroupBox15.Size = New System.Drawing.Size(300, 90)
		Me.GroupBox15.TabIndex = 1
		Me.GroupBox15.TabStop = False
		Me.GroupBox15.Text = "Big Shovel"
		'
		'ckBigShovel
		'
		Me.ckBigShovel.AutoSize = True
		Me.ckBigShovel.Location = New System.Drawing.Point(10, 18)
		Me.ckBigShovel.Name = "ckBigShovel"
		Me.ckBigShovel.Size = New System.Drawing.Size(56, 17)
		Me.ckBigShovel.TabIndex = 0
		Me.ckBigShovel.Text = "Change"
		Me.ckBigShovel.UseVisualStyleBackColor = True
		'
		'Label78
		'
		Me.Label78.AutoSize = True
		Me.Label78.Location = New System.Drawing.Point(10, 40)
		Me.Label78.Name = "Label78"
		Me.Label78.Size = New System.Drawing.Size(198, 13)
		Me.Label78.TabIndex = 1
		Me.Label78.Text = "Press E to dig with a big shovel:"
		'
		'rbEnableBigShovel
		'
		Me.rbEnableBigShovel.AutoSize = True
		Me.rbEnableBigShovel.Location = New System.Drawing.Point(10, 60)
		Me.rbEnableBigShovel.Name = "rbEnableBigShovel"
		Me.rbEnableBigShovel.Size = New System.Drawing.Size(56, 17)
		Me.rbEnableBigShovel.TabIndex = 2
		Me.rbEnableBigShovel.TabStop = True
		Me.rbEnableBigShovel.Text = "Enable"
		Me.rbEnableBigShovel.UseVisualStyleBackColor = True
		'
		'rbDisableBigShovel
		'
		Me.rbDisableBigShovel.AutoSize = True
		Me.rbDisableBigShovel.Location = New System.Drawing.Point(120, 60)
		Me.rbDisableBigShovel.Name = "rbDisableBigShovel"
		Me.rbDisableBigShovel.Size = New System.Drawing.Size(62, 17)
		Me.rbDisableBigShovel.TabIndex = 3
		Me.rbDisableBigShovel.TabStop = True
		Me.rbDisableBigShovel.Text = "Disable"
		Me.rbDisableBigShovel.UseVisualStyleBackColor = True
		'
		'GroupBox19
		'
		Me.GroupBox19.Controls.Add(Me.rbTreeDisablePickupTree)
		Me.GroupBox19.Controls.Add(Me.rbTreeEnablePickupTree)
		Me.GroupBox19.Controls.Add(Me.Label108)
		Me.GroupBox19.Controls.Add(Me.ckTreePickup)
		Me.GroupBox19.Controls.Add(Me.GroupBox21)
		Me.GroupBox19.Controls.Add(Me.GroupBox20)
		Me.GroupBox19.Controls.Add(Me.GroupBox23)
		Me.GroupBox19.Controls.Add(Me.Label105)
		Me.GroupBox19.Location = New System.Drawing.Point(316, 6)
		Me.GroupBox19.Name = "GroupBox19"
		Me.GroupBox19.Size = New System.Drawing.Size(298, 380)
		Me.GroupBox19.TabIndex = 2
		Me.GroupBox19.TabStop = False
		Me.GroupBox19.Text = "Trees"
		'
		'Label105
		'
		Me.Label105.AutoSize = True
		Me.Label105.Location = New System.Drawing.Point(10, 18)
		Me.Label105.Name = "Label105"
		Me.Label105.Size = New System.Drawing.Size(306, 13)
		Me.Label105.TabIndex = 0
		Me.Label105.Text = "Loggers get debris and stumps into their inventory."
		'
		'GroupBox23
		'
		Me.GroupBox23.Controls.Add(Me.ckMaxTreeDebris)
		Me.GroupBox23.Controls.Add(Me.txtMaxTreeDebris)
		Me.GroupBox23.Controls.Add(Me.Label99)
		Me.GroupBox23.Location = New System.Drawing.Point(8, 38)
		Me.GroupBox23.Name = "GroupBox23"
		Me.GroupBox23.Size = New System.Drawing.Size(282, 52)
		Me.GroupBox23.TabIndex = 1
		Me.GroupBox23.TabStop = False
		Me.GroupBox23.Text = "Max Tree Debris"
		'
		'Label99
		'
		Me.Label99.AutoSize = True
		Me.Label99.Location = New System.Drawing.Point(10, 22)
		Me.Label99.Name = "Label99"
		Me.Label99.Size = New System.Drawing.Size(66, 13)
		Me.Label99.TabIndex = 0
		Me.Label99.Text = "Max Debris:"
		'
		'txtMaxTreeDebris
		'
		Me.txtMaxTreeDebris.Location = New System.Drawing.Point(90, 19)
		Me.txtMaxTreeDebris.Name = "txtMaxTreeDebris"
		Me.txtMaxTreeDebris.Size = New System.Drawing.Size(60, 20)
		Me.txtMaxTreeDebris.TabIndex = 1
		'
		'ckMaxTreeDebris
		'
		Me.ckMaxTreeDebris.AutoSize = True
		Me.ckMaxTreeDebris.Location = New System.Drawing.Point(160, 20)
		Me.ckMaxTreeDebris.Name = "ckMaxTreeDebris"
		Me.ckMaxTreeDebris.Size = New System.Drawing.Size(50, 17)
		Me.ckMaxTreeDebris.TabIndex = 2
		Me.ckMaxTreeDebris.Text = "Apply"
		Me.ckMaxTreeDebris.UseVisualStyleBackColor = True
		'
		'GroupBox20
		'
		Me.GroupBox20.Controls.Add(Me.rbTreeDisableDestroyDebris)
		Me.GroupBox20.Controls.Add(Me.rbTreeEnableDestroyDebris)
		Me.GroupBox20.Controls.Add(Me.Label107)
		Me.GroupBox20.Controls.Add(Me.ckTreeDebris)
		Me.GroupBox20.Location = New System.Drawing.Point(8, 96)
		Me.GroupBox20.Name = "GroupBox20"
		Me.GroupBox20.Size = New System.Drawing.Size(282, 90)
		Me.GroupBox20.TabIndex = 2
		Me.GroupBox20.TabStop = False
		Me.GroupBox20.Text = "Debris"
		'
		'ckTreeDebris
		'
		Me.ckTreeDebris.AutoSize = True
		Me.ckTreeDebris.Location = New System.Drawing.Point(10, 18)
		Me.ckTreeDebris.Name = "ckTreeDebris"
		Me.ckTreeDebris.Size = New System.Drawing.Size(56, 17)
		Me.ckTreeDebris.TabIndex = 0
		Me.ckTreeDebris.Text = "Change"
		Me.ckTreeDebris.UseVisualStyleBackColor = True
		'
		'Label107
		'
		Me.Label107.AutoSize = True
		Me.Label107.Location = New System.Drawing.Point(10, 40)
		Me.Label107.Name = "Label107"
		Me.Label107.Size = New System.Drawing.Size(228, 13)
		Me.Label107.TabIndex = 1
		Me.Label107.Text = "Debris goes straight to the inventory:"
		'
		'rbTreeEnableDestroyDebris
		'
		Me.rbTreeEnableDestroyDebris.AutoSize = True
		Me.rbTreeEnableDestroyDebris.Location = New System.Drawing.Point(10, 60)
		Me.rbTreeEnableDestroyDebris.Name = "rbTreeEnableDestroyDebris"
		Me.rbTreeEnableDestroyDebris.Size = New System.Drawing.Size(56, 17)
		Me.rbTreeEnableDestroyDebris.TabIndex = 2
		Me.rbTreeEnableDestroyDebris.TabStop = True
		Me.rbTreeEnableDestroyDebris.Text = "Enable"
		Me.rbTreeEnableDestroyDebris.UseVisualStyleBackColor = True
		'
		'rbTreeDisableDestroyDebris
		'
		Me.rbTreeDisableDestroyDebris.AutoSize = True
		Me.rbTreeDisableDestroyDebris.Location = New System.Drawing.Point(120, 60)
		Me.rbTreeDisableDestroyDebris.Name = "rbTreeDisableDestroyDebris"
		Me.rbTreeDisableDestroyDebris.Size = New System.Drawing.Size(62, 17)
		Me.rbTreeDisableDestroyDebris.TabIndex = 3
		Me.rbTreeDisableDestroyDebris.TabStop = True
		Me.rbTreeDisableDestroyDebris.Text = "Disable"
		Me.rbTreeDisableDestroyDebris.UseVisualStyleBackColor = True
		'
		'GroupBox21
		'
		Me.GroupBox21.Controls.Add(Me.rbTreeDisableDestroyStumps)
		Me.GroupBox21.Controls.Add(Me.rbTreeEnableDestroyStumps)
		Me.GroupBox21.Controls.Add(Me.Label106)
		Me.GroupBox21.Controls.Add(Me.ckTreeStumps)
		Me.GroupBox21.Location = New System.Drawing.Point(8, 192)
		Me.GroupBox21.Name = "GroupBox21"
		Me.GroupBox21.Size = New System.Drawing.Size(282, 90)
		Me.GroupBox21.TabIndex = 3
		Me.GroupBox21.TabStop = False
		Me.GroupBox21.Text = "Stumps"
		'
		'ckTreeStumps
		'
		Me.ckTreeStumps.AutoSize = True
		Me.ckTreeStumps.Location = New System.Drawing.Point(10, 18)
		Me.ckTreeStumps.Name = "ckTreeStumps"
		Me.ckTreeStumps.Size = New System.Drawing.Size(56, 17)
		Me.ckTreeStumps.TabIndex = 0
		Me.ckTreeStumps.Text = "Change"
		Me.ckTreeStumps.UseVisualStyleBackColor = True
		'
		'Label106
		'
		Me.Label106.AutoSize = True
		Me.Label106.Location = New System.Drawing.Point(10, 40)
		Me.Label106.Name = "Label106"
		Me.Label106.Size = New System.Drawing.Size(234, 13)
		Me.Label106.TabIndex = 1
		Me.Label106.Text = "Stumps are removed when the tree falls:"
		'
		'rbTreeEnableDestroyStumps
		'
		Me.rbTreeEnableDestroyStumps.AutoSize = True
		Me.rbTreeEnableDestroyStumps.Location = New System.Drawing.Point(10, 60)
		Me.rbTreeEnableDestroyStumps.Name = "rbTreeEnableDestroyStumps"
		Me.rbTreeEnableDestroyStumps.Size = New System.Drawing.Size(56, 17)
		Me.rbTreeEnableDestroyStumps.TabIndex = 2
		Me.rbTreeEnableDestroyStumps.TabStop = True
		Me.rbTreeEnableDestroyStumps.Text = "Enable"
		Me.rbTreeEnableDestroyStumps.UseVisualStyleBackColor = True
		'
		'rbTreeDisableDestroyStumps
		'
		Me.rbTreeDisableDestroyStumps.AutoSize = True
		Me.rbTreeDisableDestroyStumps.Location = New System.Drawing.Point(120, 60)
		Me.rbTreeDisableDestroyStumps.Name = "rbTreeDisableDestroyStumps"
		Me.rbTreeDisableDestroyStumps.Size = New System.Drawing.Size(62, 17)
		Me.rbTreeDisableDestroyStumps.TabIndex = 3
		Me.rbTreeDisableDestroyStumps.TabStop = True
		Me.rbTreeDisableDestroyStumps.Text = "Disable"
		Me.rbTreeDisableDestroyStumps.UseVisualStyleBackColor = True
		'
		'ckTreePickup
		'
		Me.ckTreePickup.AutoSize = True
		Me.ckTreePickup.Location = New System.Drawing.Point(18, 294)
		Me.ckTreePickup.Name = "ckTreePickup"
		Me.ckTreePickup.Size = New System.Drawing.Size(98, 17)
		Me.ckTreePickup.TabIndex = 4
		Me.ckTreePickup.Text = "Change pickup"
		Me.ckTreePickup.UseVisualStyleBackColor = True
		'
		'Label108
		'
		Me.Label108.AutoSize = True
		Me.Label108.Location = New System.Drawing.Point(18, 316)
		Me.Label108.Name = "Label108"
		Me.Label108.Size = New System.Drawing.Size(162, 13)
		Me.Label108.TabIndex = 5
		Me.Label108.Text = "Any trunk can be picked up:"
		'
		'rbTreeEnablePickupTree
		'
		Me.rbTreeEnablePickupTree.AutoSize = True
		Me.rbTreeEnablePickupTree.Location = New System.Drawing.Point(18, 336)
		Me.rbTreeEnablePickupTree.Name = "rbTreeEnablePickupTree"
		Me.rbTreeEnablePickupTree.Size = New System.Drawing.Size(56, 17)
		Me.rbTreeEnablePickupTree.TabIndex = 6
		Me.rbTreeEnablePickupTree.TabStop = True
		Me.rbTreeEnablePickupTree.Text = "Enable"
		Me.rbTreeEnablePickupTree.UseVisualStyleBackColor = True
		'
		'rbTreeDisablePickupTree
		'
		Me.rbTreeDisablePickupTree.AutoSize = True
		Me.rbTreeDisablePickupTree.Location = New System.Drawing.Point(128, 336)
		Me.rbTreeDisablePickupTree.Name = "rbTreeDisablePickupTree"
		Me.rbTreeDisablePickupTree.Size = New System.Drawing.Size(62, 17)
		Me.rbTreeDisablePickupTree.TabIndex = 7
		Me.rbTreeDisablePickupTree.TabStop = True
		Me.rbTreeDisablePickupTree.Text = "Disable"
		Me.rbTreeDisablePickupTree.UseVisualStyleBackColor = True
		'
		'btnLoadAllItems
		'
		Me.btnLoadAllItems.Location = New System.Drawing.Point(8, 8)
		Me.btnLoadAllItems.Name = "btnLoadAllItems"
		Me.btnLoadAllItems.Size = New System.Drawing.Size(120, 26)
		Me.btnLoadAllItems.TabIndex = 0
		Me.btnLoadAllItems.Text = "Load All Items"
		Me.btnLoadAllItems.UseVisualStyleBackColor = True
		'
		'ckCampsite
		'
		Me.ckCampsite.AutoSize = True
		Me.ckCampsite.Location = New System.Drawing.Point(140, 12)
		Me.ckCampsite.Name = "ckCampsite"
		Me.ckCampsite.Size = New System.Drawing.Size(104, 17)
		Me.ckCampsite.TabIndex = 1
		Me.ckCampsite.Text = "Apply Campsite"
		Me.ckCampsite.UseVisualStyleBackColor = True
		'
		'Label95
		'
		Me.Label95.AutoSize = True
		Me.Label95.Location = New System.Drawing.Point(260, 14)
		Me.Label95.Name = "Label95"
		Me.Label95.Size = New System.Drawing.Size(90, 13)
		Me.Label95.TabIndex = 2
		Me.Label95.Text = "Campsite Slots:"
		'
		'txtSlotsCampsite
		'
		Me.txtSlotsCampsite.Location = New System.Drawing.Point(350, 11)
		Me.txtSlotsCampsite.Name = "txtSlotsCampsite"
		Me.txtSlotsCampsite.Size = New System.Drawing.Size(50, 20)
		Me.txtSlotsCampsite.TabIndex = 3
		'
		'Label97
		'
		Me.Label97.AutoSize = True
		Me.Label97.Location = New System.Drawing.Point(420, 14)
		Me.Label97.Name = "Label97"
		Me.Label97.Size = New System.Drawing.Size(90, 13)
		Me.Label97.TabIndex = 4
		Me.Label97.Text = "Selected Items:"
		'
		'lblSelectedItems
		'
		Me.lblSelectedItems.AutoSize = True
		Me.lblSelectedItems.Location = New System.Drawing.Point(510, 14)
		Me.lblSelectedItems.Name = "lblSelectedItems"
		Me.lblSelectedItems.Size = New System.Drawing.Size(10, 13)
		Me.lblSelectedItems.TabIndex = 5
		Me.lblSelectedItems.Text = "0"
		'
		'Label98
		'
		Me.Label98.AutoSize = True
		Me.Label98.Location = New System.Drawing.Point(8, 40)
		Me.Label98.Name = "Label98"
		Me.Label98.Size = New System.Drawing.Size(384, 13)
		Me.Label98.TabIndex = 6
		Me.Label98.Text = "Tick what the campsite of a new player holds and give its count."
		'
		'TabControl2
		'
		Me.TabControl2.Controls.Add(Me.TabPage9)
		Me.TabControl2.Controls.Add(Me.TabPage10)
		Me.TabControl2.Controls.Add(Me.TabPage11)
		Me.TabControl2.Controls.Add(Me.TabPage12)
		Me.TabControl2.Controls.Add(Me.TabPage13)
		Me.TabControl2.Controls.Add(Me.TabPage14)
		Me.TabControl2.Controls.Add(Me.TabPage15)
		Me.TabControl2.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.TabControl2.Location = New System.Drawing.Point(8, 58)
		Me.TabControl2.Name = "TabControl2"
		Me.TabControl2.SelectedIndex = 0
		Me.TabControl2.Size = New System.Drawing.Size(608, 410)
		Me.TabControl2.TabIndex = 7
		'
		'TabPage9
		'
		Me.TabPage9.Controls.Add(Me.dbPSPFood)
		Me.TabPage9.Location = New System.Drawing.Point(4, 22)
		Me.TabPage9.Name = "TabPage9"
		Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage9.Size = New System.Drawing.Size(600, 384)
		Me.TabPage9.TabIndex = 0
		Me.TabPage9.Text = "Food"
		Me.TabPage9.UseVisualStyleBackColor = True
		'
		'dbPSPFood
		'
		Me.dbPSPFood.AllowUserToAddRows = False
		Me.dbPSPFood.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPFood.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn3})
		Me.dbPSPFood.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPFood.Name = "dbPSPFood"
		Me.dbPSPFood.TabIndex = 0
		'
		'DataGridViewTextBoxColumn1
		'
		Me.DataGridViewTextBoxColumn1.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
		Me.DataGridViewTextBoxColumn1.ReadOnly = True
		'
		'DataGridViewTextBoxColumn2
		'
		Me.DataGridViewTextBoxColumn2.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
		'
		'DataGridViewCheckBoxColumn1
		'
		Me.DataGridViewCheckBoxColumn1.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
		'
		'DataGridViewTextBoxColumn3
		'
		Me.DataGridViewTextBoxColumn3.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
		Me.DataGridViewTextBoxColumn3.ReadOnly = True
		'
		'TabPage10
		'
		Me.TabPage10.Controls.Add(Me.dbPSPSeeds)
		Me.TabPage10.Location = New System.Drawing.Point(4, 22)
		Me.TabPage10.Name = "TabPage10"
		Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage10.Size = New System.Drawing.Size(600, 384)
		Me.TabPage10.TabIndex = 1
		Me.TabPage10.Text = "Seeds"
		Me.TabPage10.UseVisualStyleBackColor = True
		'
		'dbPSPSeeds
		'
		Me.dbPSPSeeds.AllowUserToAddRows = False
		Me.dbPSPSeeds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPSeeds.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn6})
		Me.dbPSPSeeds.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPSeeds.Name = "dbPSPSeeds"
		Me.dbPSPSeeds.TabIndex = 0
		'
		'DataGridViewTextBoxColumn4
		'
		Me.DataGridViewTextBoxColumn4.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
		Me.DataGridViewTextBoxColumn4.ReadOnly = True
		'
		'DataGridViewTextBoxColumn5
		'
		Me.DataGridViewTextBoxColumn5.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
		'
		'DataGridViewCheckBoxColumn2
		'
		Me.DataGridViewCheckBoxColumn2.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
		'
		'DataGridViewTextBoxColumn6
		'
		Me.DataGridViewTextBoxColumn6.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
		Me.DataGridViewTextBoxColumn6.ReadOnly = True
		'
		'TabPage11
		'
		Me.TabPage11.Controls.Add(Me.dbPSPBlocks)
		Me.TabPage11.Location = New System.Drawing.Point(4, 22)
		Me.TabPage11.Name = "TabPage11"
		Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage11.Size = New System.Drawing.Size(600, 384)
		Me.TabPage11.TabIndex = 2
		Me.TabPage11.Text = "Blocks"
		Me.TabPage11.UseVisualStyleBackColor = True
		'
		'dbPSPBlocks
		'
		Me.dbPSPBlocks.AllowUserToAddRows = False
		Me.dbPSPBlocks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPBlocks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewTextBoxColumn9})
		Me.dbPSPBlocks.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPBlocks.Name = "dbPSPBlocks"
		Me.dbPSPBlocks.TabIndex = 0
		'
		'DataGridViewTextBoxColumn7
		'
		Me.DataGridViewTextBoxColumn7.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
		Me.DataGridViewTextBoxColumn7.ReadOnly = True
		'
		'DataGridViewTextBoxColumn8
		'
		Me.DataGridViewTextBoxColumn8.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
		'
		'DataGridViewCheckBoxColumn3
		'
		Me.DataGridViewCheckBoxColumn3.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
		'
		'DataGridViewTextBoxColumn9
		'
		Me.DataGridViewTextBoxColumn9.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
		Me.DataGridViewTextBoxColumn9.ReadOnly = True
		'
		'TabPage12
		'
		Me.TabPage12.Controls.Add(Me.dbPSPTools)
		Me.TabPage12.Location = New System.Drawing.Point(4, 22)
		Me.TabPage12.Name = "TabPage12"
		Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage12.Size = New System.Drawing.Size(600, 384)
		Me.TabPage12.TabIndex = 3
		Me.TabPage12.Text = "Tools"
		Me.TabPage12.UseVisualStyleBackColor = True
		'
		'dbPSPTools
		'
		Me.dbPSPTools.AllowUserToAddRows = False
		Me.dbPSPTools.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPTools.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewTextBoxColumn12})
		Me.dbPSPTools.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPTools.Name = "dbPSPTools"
		Me.dbPSPTools.TabIndex = 0
		'
		'DataGridViewTextBoxColumn10
		'
		Me.DataGridViewTextBoxColumn10.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
		Me.DataGridViewTextBoxColumn10.ReadOnly = True
		'
		'DataGridViewTextBoxColumn11
		'
		Me.DataGridViewTextBoxColumn11.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
		'
		'DataGridViewCheckBoxColumn4
		'
		Me.DataGridViewCheckBoxColumn4.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
		'
		'DataGridViewTextBoxColumn12
		'
		Me.DataGridViewTextBoxColumn12.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
		Me.DataGridViewTextBoxColumn12.ReadOnly = True
		'
		'TabPage13
		'
		Me.TabPage13.Controls.Add(Me.dbPSPItems)
		Me.TabPage13.Location = New System.Drawing.Point(4, 22)
		Me.TabPage13.Name = "TabPage13"
		Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage13.Size = New System.Drawing.Size(600, 384)
		Me.TabPage13.TabIndex = 4
		Me.TabPage13.Text = "Items"
		Me.TabPage13.UseVisualStyleBackColor = True
		'
		'dbPSPItems
		'
		Me.dbPSPItems.AllowUserToAddRows = False
		Me.dbPSPItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewCheckBoxColumn5, Me.DataGridViewTextBoxColumn15})
		Me.dbPSPItems.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPItems.Name = "dbPSPItems"
		Me.dbPSPItems.TabIndex = 0
		'
		'DataGridViewTextBoxColumn13
		'
		Me.DataGridViewTextBoxColumn13.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
		Me.DataGridViewTextBoxColumn13.ReadOnly = True
		'
		'DataGridViewTextBoxColumn14
		'
		Me.DataGridViewTextBoxColumn14.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
		'
		'DataGridViewCheckBoxColumn5
		'
		Me.DataGridViewCheckBoxColumn5.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
		'
		'DataGridViewTextBoxColumn15
		'
		Me.DataGridViewTextBoxColumn15.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
		Me.DataGridViewTextBoxColumn15.ReadOnly = True
		'
		'TabPage14
		'
		Me.TabPage14.Controls.Add(Me.dbPSPVehicles)
		Me.TabPage14.Location = New System.Drawing.Point(4, 22)
		Me.TabPage14.Name = "TabPage14"
		Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage14.Size = New System.Drawing.Size(600, 384)
		Me.TabPage14.TabIndex = 5
		Me.TabPage14.Text = "Vehicles"
		Me.TabPage14.UseVisualStyleBackColor = True
		'
		'dbPSPVehicles
		'
		Me.dbPSPVehicles.AllowUserToAddRows = False
		Me.dbPSPVehicles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPVehicles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewCheckBoxColumn6, Me.DataGridViewTextBoxColumn18})
		Me.dbPSPVehicles.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPVehicles.Name = "dbPSPVehicles"
		Me.dbPSPVehicles.TabIndex = 0
		'
		'DataGridViewTextBoxColumn16
		'
		Me.DataGridViewTextBoxColumn16.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
		Me.DataGridViewTextBoxColumn16.ReadOnly = True
		'
		'DataGridViewTextBoxColumn17
		'
		Me.DataGridViewTextBoxColumn17.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
		'
		'DataGridViewCheckBoxColumn6
		'
		Me.DataGridViewCheckBoxColumn6.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn6.Name = "DataGridViewCheckBoxColumn6"
		'
		'DataGridViewTextBoxColumn18
		'
		Me.DataGridViewTextBoxColumn18.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
		Me.DataGridViewTextBoxColumn18.ReadOnly = True
		'
		'TabPage15
		'
		Me.TabPage15.Controls.Add(Me.dbPSPSkillScrolls)
		Me.TabPage15.Location = New System.Drawing.Point(4, 22)
		Me.TabPage15.Name = "TabPage15"
		Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage15.Size = New System.Drawing.Size(600, 384)
		Me.TabPage15.TabIndex = 6
		Me.TabPage15.Text = "Skill Scrolls"
		Me.TabPage15.UseVisualStyleBackColor = True
		'
		'dbPSPSkillScrolls
		'
		Me.dbPSPSkillScrolls.AllowUserToAddRows = False
		Me.dbPSPSkillScrolls.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbPSPSkillScrolls.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewCheckBoxColumn7, Me.DataGridViewTextBoxColumn21})
		Me.dbPSPSkillScrolls.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dbPSPSkillScrolls.Name = "dbPSPSkillScrolls"
		Me.dbPSPSkillScrolls.TabIndex = 0
		'
		'DataGridViewTextBoxColumn19
		'
		Me.DataGridViewTextBoxColumn19.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
		Me.DataGridViewTextBoxColumn19.ReadOnly = True
		'
		'DataGridViewTextBoxColumn20
		'
		Me.DataGridViewTextBoxColumn20.HeaderText = "Count"
		Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
		'
		'DataGridViewCheckBoxColumn7
		'
		Me.DataGridViewCheckBoxColumn7.HeaderText = "Add"
		Me.DataGridViewCheckBoxColumn7.Name = "DataGridViewCheckBoxColumn7"
		'
		'DataGridViewTextBoxColumn21
		'
		Me.DataGridViewTextBoxColumn21.HeaderText = "Type"
		Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
		Me.DataGridViewTextBoxColumn21.ReadOnly = True
		'
		'btnLoadClothes
		'
		Me.btnLoadClothes.Location = New System.Drawing.Point(8, 8)
		Me.btnLoadClothes.Name = "btnLoadClothes"
		Me.btnLoadClothes.Size = New System.Drawing.Size(120, 26)
		Me.btnLoadClothes.TabIndex = 0
		Me.btnLoadClothes.Text = "Load Clothes"
		Me.btnLoadClothes.UseVisualStyleBackColor = True
		'
		'btnSaveClothes
		'
		Me.btnSaveClothes.Location = New System.Drawing.Point(136, 8)
		Me.btnSaveClothes.Name = "btnSaveClothes"
		Me.btnSaveClothes.Size = New System.Drawing.Size(120, 26)
		Me.btnSaveClothes.TabIndex = 1
		Me.btnSaveClothes.Text = "Save Clothes"
		Me.btnSaveClothes.UseVisualStyleBackColor = True
		'
		'Label82
		'
		Me.Label82.AutoSize = True
		Me.Label82.Location = New System.Drawing.Point(264, 14)
		Me.Label82.Name = "Label82"
		Me.Label82.Size = New System.Drawing.Size(300, 13)
		Me.Label82.TabIndex = 2
		Me.Label82.Text = "Max Carry Weight can be changed on backpacks only."
		'
		'PictureBox2
		'
		Me.PictureBox2.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.PictureBox2.Location = New System.Drawing.Point(590, 8)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
		Me.PictureBox2.TabIndex = 3
		Me.PictureBox2.TabStop = False
		'
		'dbClothing
		'
		Me.dbClothing.AllowUserToAddRows = False
		Me.dbClothing.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.dbClothing.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dbClothing.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.Description, Me.OrDescription})
		Me.dbClothing.Location = New System.Drawing.Point(8, 40)
		Me.dbClothing.Name = "dbClothing"
		Me.dbClothing.Size = New System.Drawing.Size(608, 426)
		Me.dbClothing.TabIndex = 4
		'
		'DataGridViewTextBoxColumn22
		'
		Me.DataGridViewTextBoxColumn22.HeaderText = "Name"
		Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
		Me.DataGridViewTextBoxColumn22.ReadOnly = True
		'
		'DataGridViewTextBoxColumn23
		'
		Me.DataGridViewTextBoxColumn23.HeaderText = "Max Calories"
		Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
		'
		'DataGridViewTextBoxColumn24
		'
		Me.DataGridViewTextBoxColumn24.HeaderText = "Max Carry Weight"
		Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
		'
		'DataGridViewTextBoxColumn25
		'
		Me.DataGridViewTextBoxColumn25.HeaderText = "Calorie Rate"
		Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
		'
		'DataGridViewTextBoxColumn26
		'
		Me.DataGridViewTextBoxColumn26.HeaderText = "Movement Speed"
		Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
		'
		'DataGridViewTextBoxColumn27
		'
		Me.DataGridViewTextBoxColumn27.HeaderText = "Detection Range"
		Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
		'
		'Description
		'
		Me.Description.HeaderText = "Description"
		Me.Description.Name = "Description"
		'
		'OrDescription
		'
		Me.OrDescription.HeaderText = "OrDescription"
		Me.OrDescription.Name = "OrDescription"
		Me.OrDescription.Visible = False
		'
		'Form1
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(648, 615)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.ckTotalRefresh)
		Me.Controls.Add(Me.btnBackup)
		Me.Controls.Add(Me.btnLoad)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.txtEcoServerPath)
		Me.Controls.Add(Me.Label7)
		Me.KeyPreview = True
		Me.Name = "Form1"
		Me.Text = "Eco Server Extra Configuration"
		CType(Me.dbClothing, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dbPSPSkillScrolls, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage15.ResumeLayout(False)
		CType(Me.dbPSPVehicles, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage14.ResumeLayout(False)
		CType(Me.dbPSPItems, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage13.ResumeLayout(False)
		CType(Me.dbPSPTools, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage12.ResumeLayout(False)
		CType(Me.dbPSPBlocks, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage11.ResumeLayout(False)
		CType(Me.dbPSPSeeds, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage10.ResumeLayout(False)
		CType(Me.dbPSPFood, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage9.ResumeLayout(False)
		Me.TabControl2.ResumeLayout(False)
		Me.GroupBox21.ResumeLayout(False)
		Me.GroupBox21.PerformLayout()
		Me.GroupBox20.ResumeLayout(False)
		Me.GroupBox20.PerformLayout()
		Me.GroupBox23.ResumeLayout(False)
		Me.GroupBox23.PerformLayout()
		Me.GroupBox19.ResumeLayout(False)
		Me.GroupBox19.PerformLayout()
		Me.GroupBox15.ResumeLayout(False)
		Me.GroupBox15.PerformLayout()
		Me.GroupBox14.ResumeLayout(False)
		Me.GroupBox14.PerformLayout()
		Me.GroupBox13.ResumeLayout(False)
		Me.GroupBox13.PerformLayout()
		CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox12.ResumeLayout(False)
		Me.GroupBox12.PerformLayout()
		CType(Me.dbTools, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.dbINGREDIENTS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		CType(Me.dbReceipies, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox11.ResumeLayout(False)
		Me.GroupBox11.PerformLayout()
		Me.GroupBox10.ResumeLayout(False)
		Me.GroupBox10.PerformLayout()
		Me.GroupBox18.ResumeLayout(False)
		Me.GroupBox18.PerformLayout()
		Me.GroupBox8.ResumeLayout(False)
		Me.GroupBox8.PerformLayout()
		Me.GroupBox17.ResumeLayout(False)
		Me.GroupBox17.PerformLayout()
		CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox16.ResumeLayout(False)
		Me.GroupBox16.PerformLayout()
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBox22.ResumeLayout(False)
		Me.GroupBox22.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox9.ResumeLayout(False)
		Me.GroupBox9.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.TabPage16.ResumeLayout(False)
		Me.TabPage16.PerformLayout()
		Me.TabPage8.ResumeLayout(False)
		Me.TabPage8.PerformLayout()
		Me.TabPage7.ResumeLayout(False)
		Me.TabPage7.PerformLayout()
		Me.TabPage6.ResumeLayout(False)
		Me.TabPage6.PerformLayout()
		Me.TabPage5.ResumeLayout(False)
		Me.TabPage5.PerformLayout()
		Me.TabPage4.ResumeLayout(False)
		Me.TabPage4.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.TabPage3.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage2.PerformLayout()
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabControl1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

	''' <summary>
	''' InitializeComponent sets no properties on SaveFileDialog1 or OpenFileDialog1, so they open
	''' with the dialog defaults unless code changes them before showing.
	''' </summary>
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Label27 As System.Windows.Forms.Label
	''' <summary>
	''' This is a plain TextBox with no mask or validation, so its Text can be any string, including
	''' an empty one.
	''' </summary>
	Friend WithEvents txtDefaultStockpileSlots As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyDefaultStockpileSlots As System.Windows.Forms.CheckBox
	''' <summary>
	''' TabPage3 is the "Storage" tab. It holds three single rows (default slots, stockpile range,
	''' storage box range), each with its own Apply box, plus GroupBox8, 10, 11 and 18.
	''' </summary>
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents txtStockpileRange As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyStockpileRange As System.Windows.Forms.CheckBox
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents txtStorageBoxRange As System.Windows.Forms.TextBox
	Friend WithEvents ckApplyStorageBoxRange As System.Windows.Forms.CheckBox
	''' <summary>
	''' GroupBox8 puts five stockpile slot boxes under the single ckApplyStockpileSlots checkbox, so
	''' the five values are switched on or off together.
	''' </summary>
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
	''' <summary>
	''' Label36 to Label40 only show the word "slots" beside each stockpile box.
	''' </summary>
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
	''' <summary>
	''' GroupBox9 sits on the General tab. PictureBox4 inside it gets no Image in
	''' InitializeComponent.
	''' </summary>
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents txtGeneralItemBlockWeight As System.Windows.Forms.TextBox
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents ckGeneralItemBlockWeight As System.Windows.Forms.CheckBox
	''' <summary>
	''' TabPage4 is "Food Nutrition". It holds only dbReceipies and its load and save buttons.
	''' </summary>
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
	''' and OrigCaloriesVar string fields declared in Form1.Helpers.vb.
	''' </summary>
	Friend WithEvents FoodName As System.Windows.Forms.DataGridViewTextBoxColumn
	''' <summary>
	''' The order passed to Columns.AddRange sets the cell indices: FoodName 0, FoodCarbs 1, FoodFat
	''' 2, FoodProtein 3, FoodVitamins 4, FoodCalories 5, OrigCarbs 6, OrigCalories 7. Any code that
	''' reads cells by number depends on this order.
	''' </summary>
	Friend WithEvents FoodCarbs As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodFat As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodProtein As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodVitamins As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FoodCalories As System.Windows.Forms.DataGridViewTextBoxColumn
	''' <summary>
	''' OrigCarbs and OrigCalories are set Visible = False, yet each row still carries their values.
	''' FoodName is the only ReadOnly column in this grid.
	''' </summary>
	Friend WithEvents OrigCarbs As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents OrigCalories As System.Windows.Forms.DataGridViewTextBoxColumn
	''' <summary>
	''' TabPage5 is "Cook". Panel1 on the left holds the recipe fields, and the ingredient grid and
	''' the Cook and "My Food" buttons are on the right.
	''' </summary>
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
	Friend WithEvents txtCARBS As System.Windows.Forms.TextBox
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents txtDISCRIPTION As System.Windows.Forms.TextBox
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents txtTAG As System.Windows.Forms.TextBox
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents txtDISPLAYNAME As System.Windows.Forms.TextBox
	Friend WithEvents Label42 As System.Windows.Forms.Label
	''' <summary>
	''' Columns are IngrItem 0 (read-only), IngrAmount 1, IngrApply 2 (checkbox), and ingITEMName 3
	''' (read-only and hidden). AllowUserToAddRows is False here, so the grid has no trailing blank
	''' row.
	''' </summary>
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
	''' <summary>
	''' Label47 captions txtTypeOf as "Crafting Station:". InitializeComponent sets both txtTypeOf
	''' and txtSKILLLEVEL to DropDownList, so the user can only pick from Items: six station names
	''' for txtTypeOf, and "1" to "7" for txtSKILLLEVEL.
	''' </summary>
	Friend WithEvents Label47 As System.Windows.Forms.Label

End Class
