Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMnu = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1101 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1102 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1104 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1105 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1106 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1107 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1108 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1109 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1110 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn211 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn212 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn213 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22220 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22223 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22224 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22225 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222410 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222411 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222412 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222413 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222414 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222415 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222416 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222417 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222418 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222419 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222420 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222421 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222422 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222423 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222424 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn222425 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22226 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn224270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn224271 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22227 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn225280 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn225281 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn225282 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22228 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22229 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22230 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn223450 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn223451 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn223452 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22231 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22232 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22233 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn22234 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn214 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23238 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn230426 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn230427 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn230428 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23239 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn231430 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn231431 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn231432 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn231433 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23240 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn232440 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn232441 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn232442 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn232443 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn232445 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23241 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23242 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23245 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23246 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23247 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23248 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23249 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23250 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23251 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23252 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23253 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23254 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23255 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23256 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23257 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23283 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23284 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23285 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn216 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24258 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24259 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24260 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24261 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24262 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24263 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24264 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24265 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24266 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24267 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24272 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24268 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn24269 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4310 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4311 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4312 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4313 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4314 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn41460 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn41461 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn41462 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4315 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4316 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4317 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4318 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn4319 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn5600 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn5601 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn5602 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn5603 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn5604 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn5606 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51607 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51608 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51609 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51610 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn52613 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn52614 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn52615 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn52616 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51611 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51612 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51617 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn51618 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn7700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn7701 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn7702 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn7703 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn7704 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn72750 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn72751 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn72752 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn72753 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu71470 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu71471 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu71472 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu81480 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu81481 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu81482 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6400 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61500 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61501 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61502 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61503 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61504 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61505 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61506 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61507 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn61508 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6401 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62510 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62511 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62512 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62513 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62514 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62515 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62516 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62517 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62518 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62519 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62523 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn62524 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6402 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6403 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6404 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn63520 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn63521 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn63522 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6405 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6407 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn64754 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn64755 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6408 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6409 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6453 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6454 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6455 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6456 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6457 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6458 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6459 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn6463 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1009 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1011 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1012 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1013 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1014 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1015 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1016 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1033 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1017 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1018 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1019 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1020 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1021 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1022 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1023 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1025 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1026 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1027 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1028 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1029 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1030 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1031 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1032 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1034 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn111 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn112 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn113 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn114 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn121 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn122 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn123 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn124 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn131 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn132 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn133 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn1701 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntTmr0 = New System.Windows.Forms.Timer(Me.components)
        Me.Stbar = New System.Windows.Forms.StatusStrip()
        Me.Stbar0Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stbar0Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stbar0Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stbar0Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stbar0Panel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stbar0Panel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Stbar0Panel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainLst1001 = New System.Windows.Forms.ImageList(Me.components)
        Me.MainTools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Button5 = New System.Windows.Forms.ToolStripButton()
        Me.Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Button7 = New System.Windows.Forms.ToolStripButton()
        Me.Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Button9 = New System.Windows.Forms.ToolStripButton()
        Me.Button10 = New System.Windows.Forms.ToolStripButton()
        Me.Button11 = New System.Windows.Forms.ToolStripButton()
        Me.Button12 = New System.Windows.Forms.ToolStripButton()
        Me.Button13 = New System.Windows.Forms.ToolStripButton()
        Me.Button14 = New System.Windows.Forms.ToolStripButton()
        Me.Button15 = New System.Windows.Forms.ToolStripButton()
        Me.Button16 = New System.Windows.Forms.ToolStripButton()
        Me.Button17 = New System.Windows.Forms.ToolStripButton()
        Me.Button18 = New System.Windows.Forms.ToolStripButton()
        Me.IntTmr = New Microsoft.VisualBasic.Compatibility.VB6.TimerArray(Me.components)
        Me.MainLst = New Microsoft.VisualBasic.Compatibility.VB6.ImageListArray(Me.components)
        Me.MainMnuArray = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.MainToolsArray = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripArray(Me.components)
        Me.Mn1 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn2 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn22 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn222 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn223 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn224 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn225 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn23 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn230 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn231 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn232 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn233 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn24 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn4 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn41 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn5 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn51 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn52 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn6 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn61 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn62 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn63 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn64 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn7 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mn72 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mnu71 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.Mnu81 = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.StbarArray = New Microsoft.VisualBasic.Compatibility.VB6.StatusStripArray(Me.components)
        Me.StTmr = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Mn23286 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23287 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mn23288 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMnu.SuspendLayout()
        Me.Stbar.SuspendLayout()
        Me.MainTools.SuspendLayout()
        CType(Me.IntTmr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainMnuArray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainToolsArray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn222, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn223, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn224, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn225, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn230, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn231, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn232, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn233, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mn72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mnu71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mnu81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StbarArray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMnu
        '
        Me.MainMnu.Dock = System.Windows.Forms.DockStyle.Left
        Me.MainMnu.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.MainMnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.MainMnu1, Me.MainMnu2, Me.MainMnu3, Me.MainMnu4, Me.MainMnu5, Me.MainMnu6, Me.MainMnu7, Me.MainMnu8, Me.MainMnu9, Me.MainMnu10, Me.MainMnu11, Me.MainMnu12, Me.MainMnu13, Me.MainMnu14})
        Me.MainMnu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.MainMnu.Location = New System.Drawing.Point(0, 0)
        Me.MainMnu.Name = "MainMnu"
        Me.MainMnu.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MainMnu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMnu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MainMnu.Size = New System.Drawing.Size(211, 525)
        Me.MainMnu.TabIndex = 2
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AutoSize = False
        Me.ToolStripMenuItem1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(191, 75)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'MainMnu1
        '
        Me.MainMnu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn1101, Me.Mn1102, Me.Mn1104, Me.Mn1105, Me.Mn1106, Me.Mn1107, Me.Mn1108, Me.Mn1109, Me.Mn1110, Me.Mn1111})
        Me.MainMnu1.Image = CType(resources.GetObject("MainMnu1.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu1, CType(1, Short))
        Me.MainMnu1.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu1.Name = "MainMnu1"
        Me.MainMnu1.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu1.Text = "Κύριες Εργασίες            ›"
        '
        'Mn1101
        '
        Me.Mn1.SetIndex(Me.Mn1101, CType(101, Short))
        Me.Mn1101.Name = "Mn1101"
        Me.Mn1101.Size = New System.Drawing.Size(331, 26)
        Me.Mn1101.Text = "Μαζικός Υπολογισμός Μισθοδοσίας"
        '
        'Mn1102
        '
        Me.Mn1.SetIndex(Me.Mn1102, CType(102, Short))
        Me.Mn1102.Name = "Mn1102"
        Me.Mn1102.Size = New System.Drawing.Size(331, 26)
        Me.Mn1102.Text = "Μισθοδοσία Περιόδου"
        '
        'Mn1104
        '
        Me.Mn1.SetIndex(Me.Mn1104, CType(104, Short))
        Me.Mn1104.Name = "Mn1104"
        Me.Mn1104.Size = New System.Drawing.Size(331, 26)
        Me.Mn1104.Text = "Εργαζόμενοι"
        '
        'Mn1105
        '
        Me.Mn1.SetIndex(Me.Mn1105, CType(105, Short))
        Me.Mn1105.Name = "Mn1105"
        Me.Mn1105.Size = New System.Drawing.Size(331, 26)
        Me.Mn1105.Text = "Ταμεία"
        '
        'Mn1106
        '
        Me.Mn1.SetIndex(Me.Mn1106, CType(106, Short))
        Me.Mn1106.Name = "Mn1106"
        Me.Mn1106.Size = New System.Drawing.Size(331, 26)
        Me.Mn1106.Text = "Υποκαταστήματα ΙΚΑ"
        '
        'Mn1107
        '
        Me.Mn1.SetIndex(Me.Mn1107, CType(107, Short))
        Me.Mn1107.Name = "Mn1107"
        Me.Mn1107.Size = New System.Drawing.Size(331, 26)
        Me.Mn1107.Text = "Πίνακες"
        '
        'Mn1108
        '
        Me.Mn1.SetIndex(Me.Mn1108, CType(108, Short))
        Me.Mn1108.Name = "Mn1108"
        Me.Mn1108.Size = New System.Drawing.Size(331, 26)
        Me.Mn1108.Text = "Επιδόματα"
        '
        'Mn1109
        '
        Me.Mn1.SetIndex(Me.Mn1109, CType(109, Short))
        Me.Mn1109.Name = "Mn1109"
        Me.Mn1109.Size = New System.Drawing.Size(331, 26)
        Me.Mn1109.Text = "Ωράρια"
        '
        'Mn1110
        '
        Me.Mn1.SetIndex(Me.Mn1110, CType(110, Short))
        Me.Mn1110.Name = "Mn1110"
        Me.Mn1110.Size = New System.Drawing.Size(331, 26)
        Me.Mn1110.Text = "Υποκαταστήματα Εταιρείας"
        '
        'Mn1111
        '
        Me.Mn1.SetIndex(Me.Mn1111, CType(111, Short))
        Me.Mn1111.Name = "Mn1111"
        Me.Mn1111.Size = New System.Drawing.Size(331, 26)
        Me.Mn1111.Text = "Εταιρείες"
        '
        'MainMnu2
        '
        Me.MainMnu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn211, Me.Mn212, Me.Mn213, Me.Mn214, Me.Mn216})
        Me.MainMnu2.Image = CType(resources.GetObject("MainMnu2.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu2, CType(2, Short))
        Me.MainMnu2.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu2.Name = "MainMnu2"
        Me.MainMnu2.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu2.Text = "Εκτυπώσεις                   ›"
        '
        'Mn211
        '
        Me.Mn2.SetIndex(Me.Mn211, CType(11, Short))
        Me.Mn211.Name = "Mn211"
        Me.Mn211.Size = New System.Drawing.Size(219, 26)
        Me.Mn211.Text = "Report Generator"
        '
        'Mn212
        '
        Me.Mn2.SetIndex(Me.Mn212, CType(12, Short))
        Me.Mn212.Name = "Mn212"
        Me.Mn212.Size = New System.Drawing.Size(219, 26)
        Me.Mn212.Text = "Κειμενογράφος"
        '
        'Mn213
        '
        Me.Mn213.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn22220, Me.Mn22223, Me.Mn22224, Me.Mn22225, Me.Mn22226, Me.Mn22227, Me.Mn22228, Me.Mn22229, Me.Mn22230, Me.Mn22231, Me.Mn22232, Me.Mn22233, Me.Mn22234})
        Me.Mn2.SetIndex(Me.Mn213, CType(13, Short))
        Me.Mn213.Name = "Mn213"
        Me.Mn213.Size = New System.Drawing.Size(219, 26)
        Me.Mn213.Text = "Μισθοδοσία"
        '
        'Mn22220
        '
        Me.Mn22.SetIndex(Me.Mn22220, CType(220, Short))
        Me.Mn22220.Name = "Mn22220"
        Me.Mn22220.Size = New System.Drawing.Size(297, 26)
        Me.Mn22220.Text = "Μισθοδοτική Κατάσταση"
        '
        'Mn22223
        '
        Me.Mn22.SetIndex(Me.Mn22223, CType(223, Short))
        Me.Mn22223.Name = "Mn22223"
        Me.Mn22223.Size = New System.Drawing.Size(297, 26)
        Me.Mn22223.Text = "Αποδείξεις Πληρωμών"
        '
        'Mn22224
        '
        Me.Mn22.SetIndex(Me.Mn22224, CType(224, Short))
        Me.Mn22224.Name = "Mn22224"
        Me.Mn22224.Size = New System.Drawing.Size(297, 26)
        Me.Mn22224.Text = "Λογιστικό Άρθρο"
        '
        'Mn22225
        '
        Me.Mn22225.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn222410, Me.Mn222411, Me.Mn222412, Me.Mn222413, Me.Mn222414, Me.Mn222415, Me.Mn222416, Me.Mn222417, Me.Mn222418, Me.Mn222419, Me.Mn222420, Me.Mn222421, Me.Mn222422, Me.Mn222423, Me.Mn222424, Me.Mn222425})
        Me.Mn22.SetIndex(Me.Mn22225, CType(225, Short))
        Me.Mn22225.Name = "Mn22225"
        Me.Mn22225.Size = New System.Drawing.Size(297, 26)
        Me.Mn22225.Text = "Κατάσταση Ασφάλισης"
        '
        'Mn222410
        '
        Me.Mn222.SetIndex(Me.Mn222410, CType(410, Short))
        Me.Mn222410.Name = "Mn222410"
        Me.Mn222410.Size = New System.Drawing.Size(254, 26)
        Me.Mn222410.Text = "Κατάσταση ΙΚΑ"
        '
        'Mn222411
        '
        Me.Mn222.SetIndex(Me.Mn222411, CType(411, Short))
        Me.Mn222411.Name = "Mn222411"
        Me.Mn222411.Size = New System.Drawing.Size(254, 26)
        Me.Mn222411.Text = "Κατάσταση ΤΑΞΥ"
        '
        'Mn222412
        '
        Me.Mn222.SetIndex(Me.Mn222412, CType(412, Short))
        Me.Mn222412.Name = "Mn222412"
        Me.Mn222412.Size = New System.Drawing.Size(254, 26)
        Me.Mn222412.Text = "Κατάσταση ΤΕΑΥΕΤ"
        '
        'Mn222413
        '
        Me.Mn222.SetIndex(Me.Mn222413, CType(413, Short))
        Me.Mn222413.Name = "Mn222413"
        Me.Mn222413.Size = New System.Drawing.Size(254, 26)
        Me.Mn222413.Text = "Κατάσταση ΤΑΝΠΥ"
        '
        'Mn222414
        '
        Me.Mn222.SetIndex(Me.Mn222414, CType(414, Short))
        Me.Mn222414.Name = "Mn222414"
        Me.Mn222414.Size = New System.Drawing.Size(254, 26)
        Me.Mn222414.Text = "Κατάσταση ΤΕΑΥΕΚ"
        '
        'Mn222415
        '
        Me.Mn222.SetIndex(Me.Mn222415, CType(415, Short))
        Me.Mn222415.Name = "Mn222415"
        Me.Mn222415.Size = New System.Drawing.Size(254, 26)
        Me.Mn222415.Text = "Κατάσταση ΕΤΑΠ-ΜΜΕ"
        '
        'Mn222416
        '
        Me.Mn222.SetIndex(Me.Mn222416, CType(416, Short))
        Me.Mn222416.Name = "Mn222416"
        Me.Mn222416.Size = New System.Drawing.Size(254, 26)
        Me.Mn222416.Text = "Αρχείο ΤΕΑΧ"
        '
        'Mn222417
        '
        Me.Mn222.SetIndex(Me.Mn222417, CType(417, Short))
        Me.Mn222417.Name = "Mn222417"
        Me.Mn222417.Size = New System.Drawing.Size(254, 26)
        Me.Mn222417.Text = "Κατάσταση ΤΕΑΥΦΕ"
        '
        'Mn222418
        '
        Me.Mn222.SetIndex(Me.Mn222418, CType(418, Short))
        Me.Mn222418.Name = "Mn222418"
        Me.Mn222418.Size = New System.Drawing.Size(254, 26)
        Me.Mn222418.Text = "Κατάσταση ΤΕΑΠΟΖΟ"
        '
        'Mn222419
        '
        Me.Mn222.SetIndex(Me.Mn222419, CType(419, Short))
        Me.Mn222419.Name = "Mn222419"
        Me.Mn222419.Size = New System.Drawing.Size(254, 26)
        Me.Mn222419.Text = "Αρχείο ΤΣΜΕΔΕ"
        '
        'Mn222420
        '
        Me.Mn222.SetIndex(Me.Mn222420, CType(420, Short))
        Me.Mn222420.Name = "Mn222420"
        Me.Mn222420.Size = New System.Drawing.Size(254, 26)
        Me.Mn222420.Text = "Αρχείο ΤΕΑΠΕΠ"
        '
        'Mn222421
        '
        Me.Mn222.SetIndex(Me.Mn222421, CType(421, Short))
        Me.Mn222421.Name = "Mn222421"
        Me.Mn222421.Size = New System.Drawing.Size(254, 26)
        Me.Mn222421.Text = "Κατάσταση ΤΑΙΣΥΤ"
        '
        'Mn222422
        '
        Me.Mn222.SetIndex(Me.Mn222422, CType(422, Short))
        Me.Mn222422.Name = "Mn222422"
        Me.Mn222422.Size = New System.Drawing.Size(254, 26)
        Me.Mn222422.Text = "Κατάσταση ΤΣΠΕΑΘ"
        '
        'Mn222423
        '
        Me.Mn222.SetIndex(Me.Mn222423, CType(423, Short))
        Me.Mn222423.Name = "Mn222423"
        Me.Mn222423.Size = New System.Drawing.Size(254, 26)
        Me.Mn222423.Text = "Κατάσταση ΕΔΟΕΑΠ"
        '
        'Mn222424
        '
        Me.Mn222.SetIndex(Me.Mn222424, CType(424, Short))
        Me.Mn222424.Name = "Mn222424"
        Me.Mn222424.Size = New System.Drawing.Size(254, 26)
        Me.Mn222424.Text = "Κατάσταση ΤΣΑΥ"
        '
        'Mn222425
        '
        Me.Mn222.SetIndex(Me.Mn222425, CType(425, Short))
        Me.Mn222425.Name = "Mn222425"
        Me.Mn222425.Size = New System.Drawing.Size(254, 26)
        Me.Mn222425.Text = "Αρχείο ΤΕΑ-ΕΑΠΑΕ-ΝΠΙΔ"
        '
        'Mn22226
        '
        Me.Mn22226.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn224270, Me.Mn224271})
        Me.Mn22.SetIndex(Me.Mn22226, CType(226, Short))
        Me.Mn22226.Name = "Mn22226"
        Me.Mn22226.Size = New System.Drawing.Size(297, 26)
        Me.Mn22226.Text = "Καταστάσεις ΤΕΑΙΤ"
        '
        'Mn224270
        '
        Me.Mn224.SetIndex(Me.Mn224270, CType(270, Short))
        Me.Mn224270.Name = "Mn224270"
        Me.Mn224270.Size = New System.Drawing.Size(287, 26)
        Me.Mn224270.Text = "Κατάσταση ΤΕΑΥΦΕ"
        '
        'Mn224271
        '
        Me.Mn224.SetIndex(Me.Mn224271, CType(271, Short))
        Me.Mn224271.Name = "Mn224271"
        Me.Mn224271.Size = New System.Drawing.Size(287, 26)
        Me.Mn224271.Text = "Αίτηση Καταβολής Εισφορών"
        '
        'Mn22227
        '
        Me.Mn22227.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn225280, Me.Mn225281, Me.Mn225282})
        Me.Mn22.SetIndex(Me.Mn22227, CType(227, Short))
        Me.Mn22227.Name = "Mn22227"
        Me.Mn22227.Size = New System.Drawing.Size(297, 26)
        Me.Mn22227.Text = "Καταστάσεις ΤΑΠΙΤ"
        '
        'Mn225280
        '
        Me.Mn225.SetIndex(Me.Mn225280, CType(280, Short))
        Me.Mn225280.Name = "Mn225280"
        Me.Mn225280.Size = New System.Drawing.Size(287, 26)
        Me.Mn225280.Text = "Κατάσταση ΤΑΥΦΕ"
        '
        'Mn225281
        '
        Me.Mn225.SetIndex(Me.Mn225281, CType(281, Short))
        Me.Mn225281.Name = "Mn225281"
        Me.Mn225281.Size = New System.Drawing.Size(287, 26)
        Me.Mn225281.Text = "Αρχειο ΤΕΑΙΓΕ"
        '
        'Mn225282
        '
        Me.Mn225.SetIndex(Me.Mn225282, CType(282, Short))
        Me.Mn225282.Name = "Mn225282"
        Me.Mn225282.Size = New System.Drawing.Size(287, 26)
        Me.Mn225282.Text = "Αίτηση Καταβολής Εισφορών"
        '
        'Mn22228
        '
        Me.Mn22.SetIndex(Me.Mn22228, CType(228, Short))
        Me.Mn22228.Name = "Mn22228"
        Me.Mn22228.Size = New System.Drawing.Size(297, 26)
        Me.Mn22228.Text = "Κατάσταση Πληρωμών"
        '
        'Mn22229
        '
        Me.Mn22.SetIndex(Me.Mn22229, CType(229, Short))
        Me.Mn22229.Name = "Mn22229"
        Me.Mn22229.Size = New System.Drawing.Size(297, 26)
        Me.Mn22229.Text = "Κατάσταση Αποδοχών"
        '
        'Mn22230
        '
        Me.Mn22230.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn223450, Me.Mn223451, Me.Mn223452})
        Me.Mn22.SetIndex(Me.Mn22230, CType(230, Short))
        Me.Mn22230.Name = "Mn22230"
        Me.Mn22230.Size = New System.Drawing.Size(297, 26)
        Me.Mn22230.Text = "Εργασίες Τραπεζών"
        '
        'Mn223450
        '
        Me.Mn223.SetIndex(Me.Mn223450, CType(450, Short))
        Me.Mn223450.Name = "Mn223450"
        Me.Mn223450.Size = New System.Drawing.Size(251, 26)
        Me.Mn223450.Text = "Κατάσταση Αποδοχών"
        '
        'Mn223451
        '
        Me.Mn223.SetIndex(Me.Mn223451, CType(451, Short))
        Me.Mn223451.Name = "Mn223451"
        Me.Mn223451.Size = New System.Drawing.Size(251, 26)
        Me.Mn223451.Text = "Αρχείο Μισθοδοσίας"
        '
        'Mn223452
        '
        Me.Mn223.SetIndex(Me.Mn223452, CType(452, Short))
        Me.Mn223452.Name = "Mn223452"
        Me.Mn223452.Size = New System.Drawing.Size(251, 26)
        Me.Mn223452.Text = "Αρχείο Πληρωμών SEPA"
        '
        'Mn22231
        '
        Me.Mn22.SetIndex(Me.Mn22231, CType(231, Short))
        Me.Mn22231.Name = "Mn22231"
        Me.Mn22231.Size = New System.Drawing.Size(297, 26)
        Me.Mn22231.Text = "Εκτυπώσεις Εργαζομένων"
        '
        'Mn22232
        '
        Me.Mn22.SetIndex(Me.Mn22232, CType(232, Short))
        Me.Mn22232.Name = "Mn22232"
        Me.Mn22232.Size = New System.Drawing.Size(297, 26)
        Me.Mn22232.Text = "Ετήσια Ανάλυση Αποδοχών"
        '
        'Mn22233
        '
        Me.Mn22.SetIndex(Me.Mn22233, CType(233, Short))
        Me.Mn22233.Name = "Mn22233"
        Me.Mn22233.Size = New System.Drawing.Size(297, 26)
        Me.Mn22233.Text = "Αρχεία ΕΤΕΑ"
        '
        'Mn22234
        '
        Me.Mn22.SetIndex(Me.Mn22234, CType(234, Short))
        Me.Mn22234.Name = "Mn22234"
        Me.Mn22234.Size = New System.Drawing.Size(297, 26)
        Me.Mn22234.Text = "Εκτύπωση Μηνιαίων Ωραρίων"
        '
        'Mn214
        '
        Me.Mn214.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn23238, Me.Mn23239, Me.Mn23240, Me.Mn23241, Me.Mn23242, Me.Mn23245, Me.Mn23246, Me.Mn23247, Me.Mn23248, Me.Mn23249, Me.Mn23250, Me.Mn23251, Me.Mn23252, Me.Mn23253, Me.Mn23254, Me.Mn23255, Me.Mn23256, Me.Mn23257, Me.Mn23283, Me.Mn23284, Me.Mn23285, Me.Mn23286})
        Me.Mn2.SetIndex(Me.Mn214, CType(14, Short))
        Me.Mn214.Name = "Mn214"
        Me.Mn214.Size = New System.Drawing.Size(219, 26)
        Me.Mn214.Text = "Έντυπα/Βεβαιώσεις"
        '
        'Mn23238
        '
        Me.Mn23238.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn230426, Me.Mn230427, Me.Mn230428})
        Me.Mn23.SetIndex(Me.Mn23238, CType(238, Short))
        Me.Mn23238.Name = "Mn23238"
        Me.Mn23238.Size = New System.Drawing.Size(398, 26)
        Me.Mn23238.Text = "Προσωρινή Δήλωση ΦΜΥ"
        '
        'Mn230426
        '
        Me.Mn230.SetIndex(Me.Mn230426, CType(426, Short))
        Me.Mn230426.Name = "Mn230426"
        Me.Mn230426.Size = New System.Drawing.Size(398, 26)
        Me.Mn230426.Text = "Πρώτη Σελίδα (Βήμα 2ο)"
        '
        'Mn230427
        '
        Me.Mn230.SetIndex(Me.Mn230427, CType(427, Short))
        Me.Mn230427.Name = "Mn230427"
        Me.Mn230427.Size = New System.Drawing.Size(398, 26)
        Me.Mn230427.Text = "Εκτύπωση Παρακρατούμενων Φόρων"
        '
        'Mn230428
        '
        Me.Mn230.SetIndex(Me.Mn230428, CType(428, Short))
        Me.Mn230428.Name = "Mn230428"
        Me.Mn230428.Size = New System.Drawing.Size(398, 26)
        Me.Mn230428.Text = "Αρχείο Παρακρατούμενων Φόρων (Βήμα 1ο)"
        '
        'Mn23239
        '
        Me.Mn23239.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn231430, Me.Mn231431, Me.Mn231432, Me.Mn231433})
        Me.Mn23.SetIndex(Me.Mn23239, CType(239, Short))
        Me.Mn23239.Name = "Mn23239"
        Me.Mn23239.Size = New System.Drawing.Size(398, 26)
        Me.Mn23239.Text = "Οριστική Δήλωση Φόρου"
        '
        'Mn231430
        '
        Me.Mn231.SetIndex(Me.Mn231430, CType(430, Short))
        Me.Mn231430.Name = "Mn231430"
        Me.Mn231430.Size = New System.Drawing.Size(302, 26)
        Me.Mn231430.Text = "Πρώτη Σελίδα"
        '
        'Mn231431
        '
        Me.Mn231.SetIndex(Me.Mn231431, CType(431, Short))
        Me.Mn231431.Name = "Mn231431"
        Me.Mn231431.Size = New System.Drawing.Size(302, 26)
        Me.Mn231431.Text = "Αναλυτικός Πίνακας"
        '
        'Mn231432
        '
        Me.Mn231.SetIndex(Me.Mn231432, CType(432, Short))
        Me.Mn231432.Name = "Mn231432"
        Me.Mn231432.Size = New System.Drawing.Size(302, 26)
        Me.Mn231432.Text = "Αρχείο Βεβαιώσεων Αποδοχών"
        '
        'Mn231433
        '
        Me.Mn231.SetIndex(Me.Mn231433, CType(433, Short))
        Me.Mn231433.Name = "Mn231433"
        Me.Mn231433.Size = New System.Drawing.Size(302, 26)
        Me.Mn231433.Text = "Διαφορές Φόρου"
        '
        'Mn23240
        '
        Me.Mn23240.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn232440, Me.Mn232441, Me.Mn232442, Me.Mn232443, Me.Mn232445})
        Me.Mn23.SetIndex(Me.Mn23240, CType(240, Short))
        Me.Mn23240.Name = "Mn23240"
        Me.Mn23240.Size = New System.Drawing.Size(398, 26)
        Me.Mn23240.Text = "Αναλυτική Περιοδική Δήλωση"
        '
        'Mn232440
        '
        Me.Mn232.SetIndex(Me.Mn232440, CType(440, Short))
        Me.Mn232440.Name = "Mn232440"
        Me.Mn232440.Size = New System.Drawing.Size(262, 26)
        Me.Mn232440.Text = "Αναλυτική Δήλωση"
        '
        'Mn232441
        '
        Me.Mn232.SetIndex(Me.Mn232441, CType(441, Short))
        Me.Mn232441.Name = "Mn232441"
        Me.Mn232441.Size = New System.Drawing.Size(262, 26)
        Me.Mn232441.Text = "Συνοδευτικό Εντυπο"
        '
        'Mn232442
        '
        Me.Mn232.SetIndex(Me.Mn232442, CType(442, Short))
        Me.Mn232442.Name = "Mn232442"
        Me.Mn232442.Size = New System.Drawing.Size(262, 26)
        Me.Mn232442.Text = "Αρχείο Α.Π.Δ."
        '
        'Mn232443
        '
        Me.Mn232.SetIndex(Me.Mn232443, CType(443, Short))
        Me.Mn232443.Name = "Mn232443"
        Me.Mn232443.Size = New System.Drawing.Size(262, 26)
        Me.Mn232443.Text = "Βεβαίωση Εργοδότη"
        '
        'Mn232445
        '
        Me.Mn232.SetIndex(Me.Mn232445, CType(445, Short))
        Me.Mn232445.Name = "Mn232445"
        Me.Mn232445.Size = New System.Drawing.Size(262, 26)
        Me.Mn232445.Text = "Πίνακας Χρεών Οφειλέτη "
        '
        'Mn23241
        '
        Me.Mn23.SetIndex(Me.Mn23241, CType(241, Short))
        Me.Mn23241.Name = "Mn23241"
        Me.Mn23241.Size = New System.Drawing.Size(398, 26)
        Me.Mn23241.Text = "Απόδοση Φόρου Απολυομένων"
        '
        'Mn23242
        '
        Me.Mn23.SetIndex(Me.Mn23242, CType(242, Short))
        Me.Mn23242.Name = "Mn23242"
        Me.Mn23242.Size = New System.Drawing.Size(398, 26)
        Me.Mn23242.Text = "Κατάσταση Επιδοτήσεων Ημ/σθίου"
        '
        'Mn23245
        '
        Me.Mn23.SetIndex(Me.Mn23245, CType(245, Short))
        Me.Mn23245.Name = "Mn23245"
        Me.Mn23245.Size = New System.Drawing.Size(398, 26)
        Me.Mn23245.Text = "Βεβαίωση Αποδοχών"
        '
        'Mn23246
        '
        Me.Mn23.SetIndex(Me.Mn23246, CType(246, Short))
        Me.Mn23246.Name = "Mn23246"
        Me.Mn23246.Size = New System.Drawing.Size(398, 26)
        Me.Mn23246.Text = "Βιβλίο Αδειών (Ε11)"
        '
        'Mn23247
        '
        Me.Mn23.SetIndex(Me.Mn23247, CType(247, Short))
        Me.Mn23247.Name = "Mn23247"
        Me.Mn23247.Size = New System.Drawing.Size(398, 26)
        Me.Mn23247.Text = "Πίνακας Προσωπικού (Ε4)"
        '
        'Mn23248
        '
        Me.Mn23.SetIndex(Me.Mn23248, CType(248, Short))
        Me.Mn23248.Name = "Mn23248"
        Me.Mn23248.Size = New System.Drawing.Size(398, 26)
        Me.Mn23248.Text = "Εκτύπωση Κειμένων"
        '
        'Mn23249
        '
        Me.Mn23.SetIndex(Me.Mn23249, CType(249, Short))
        Me.Mn23249.Name = "Mn23249"
        Me.Mn23249.Size = New System.Drawing.Size(398, 26)
        Me.Mn23249.Text = "Κατάσταση Επιδοτήσεων Εισφορών"
        '
        'Mn23250
        '
        Me.Mn23.SetIndex(Me.Mn23250, CType(250, Short))
        Me.Mn23250.Name = "Mn23250"
        Me.Mn23250.Size = New System.Drawing.Size(398, 26)
        Me.Mn23250.Text = "Ειδικό Βιβλίο Υπερωριών (Ε8)"
        '
        'Mn23251
        '
        Me.Mn23.SetIndex(Me.Mn23251, CType(251, Short))
        Me.Mn23251.Name = "Mn23251"
        Me.Mn23251.Size = New System.Drawing.Size(398, 26)
        Me.Mn23251.Text = "Μαζική Γνωστοποίηση"
        '
        'Mn23252
        '
        Me.Mn23.SetIndex(Me.Mn23252, CType(252, Short))
        Me.Mn23252.Name = "Mn23252"
        Me.Mn23252.Size = New System.Drawing.Size(398, 26)
        Me.Mn23252.Text = "Μαζικές Αναγγελίες Πρόσληψης"
        '
        'Mn23253
        '
        Me.Mn23.SetIndex(Me.Mn23253, CType(253, Short))
        Me.Mn23253.Name = "Mn23253"
        Me.Mn23253.Size = New System.Drawing.Size(398, 26)
        Me.Mn23253.Text = "Μαζικές Λύσεις Σύμβασης Ορισμένου Χρόνου"
        '
        'Mn23254
        '
        Me.Mn23.SetIndex(Me.Mn23254, CType(254, Short))
        Me.Mn23254.Name = "Mn23254"
        Me.Mn23254.Size = New System.Drawing.Size(398, 26)
        Me.Mn23254.Text = "Μαζικές Πρόσληψεις Μερικής Απασχολησης"
        '
        'Mn23255
        '
        Me.Mn23.SetIndex(Me.Mn23255, CType(255, Short))
        Me.Mn23255.Name = "Mn23255"
        Me.Mn23255.Size = New System.Drawing.Size(398, 26)
        Me.Mn23255.Text = "Απόδοση Τελών Χαρτοσήμου"
        '
        'Mn23256
        '
        Me.Mn23.SetIndex(Me.Mn23256, CType(256, Short))
        Me.Mn23256.Name = "Mn23256"
        Me.Mn23256.Size = New System.Drawing.Size(398, 26)
        Me.Mn23256.Text = "Αρχείο Ενιαίας Αρχής Πληρωμών"
        '
        'Mn23257
        '
        Me.Mn23.SetIndex(Me.Mn23257, CType(257, Short))
        Me.Mn23257.Name = "Mn23257"
        Me.Mn23257.Size = New System.Drawing.Size(398, 26)
        Me.Mn23257.Text = "Δήλωση Αναστολής Δραστηριότητας"
        '
        'Mn23283
        '
        Me.Mn23.SetIndex(Me.Mn23283, CType(283, Short))
        Me.Mn23283.Name = "Mn23283"
        Me.Mn23283.Size = New System.Drawing.Size(398, 26)
        Me.Mn23283.Text = "Ημερομηνίες Συνεργασίας"
        '
        'Mn23284
        '
        Me.Mn23.SetIndex(Me.Mn23284, CType(284, Short))
        Me.Mn23284.Name = "Mn23284"
        Me.Mn23284.Size = New System.Drawing.Size(398, 26)
        Me.Mn23284.Text = "Δήλωση Συν-Εργασία"
        '
        'Mn23285
        '
        Me.Mn23.SetIndex(Me.Mn23285, CType(285, Short))
        Me.Mn23285.Name = "Mn23285"
        Me.Mn23285.Size = New System.Drawing.Size(398, 26)
        Me.Mn23285.Text = "Δήλωση Δ.Π. Ειδικού Σκοπού"
        '
        'Mn216
        '
        Me.Mn216.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn24258, Me.Mn24259, Me.Mn24260, Me.Mn24261, Me.Mn24262, Me.Mn24263, Me.Mn24264, Me.Mn24265, Me.Mn24266, Me.Mn24267, Me.Mn24272, Me.Mn24268, Me.Mn24269})
        Me.Mn2.SetIndex(Me.Mn216, CType(16, Short))
        Me.Mn216.Name = "Mn216"
        Me.Mn216.Size = New System.Drawing.Size(219, 26)
        Me.Mn216.Text = "Ελέγχου"
        '
        'Mn24258
        '
        Me.Mn24.SetIndex(Me.Mn24258, CType(258, Short))
        Me.Mn24258.Name = "Mn24258"
        Me.Mn24258.Size = New System.Drawing.Size(369, 26)
        Me.Mn24258.Text = "Υπόλοιπα Αδειών"
        '
        'Mn24259
        '
        Me.Mn24.SetIndex(Me.Mn24259, CType(259, Short))
        Me.Mn24259.Name = "Mn24259"
        Me.Mn24259.Size = New System.Drawing.Size(369, 26)
        Me.Mn24259.Text = "Υπόλοιπα Επιδόματος Αδείας"
        '
        'Mn24260
        '
        Me.Mn24.SetIndex(Me.Mn24260, CType(260, Short))
        Me.Mn24260.Name = "Mn24260"
        Me.Mn24260.Size = New System.Drawing.Size(369, 26)
        Me.Mn24260.Text = "Έλεγχος Αναδρομικών"
        '
        'Mn24261
        '
        Me.Mn24.SetIndex(Me.Mn24261, CType(261, Short))
        Me.Mn24261.Name = "Mn24261"
        Me.Mn24261.Size = New System.Drawing.Size(369, 26)
        Me.Mn24261.Text = "Έλεγχος Αρχείων Εταιρείας"
        '
        'Mn24262
        '
        Me.Mn24.SetIndex(Me.Mn24262, CType(262, Short))
        Me.Mn24262.Name = "Mn24262"
        Me.Mn24262.Size = New System.Drawing.Size(369, 26)
        Me.Mn24262.Text = "Διαφορές Εισφορών"
        '
        'Mn24263
        '
        Me.Mn24.SetIndex(Me.Mn24263, CType(263, Short))
        Me.Mn24263.Name = "Mn24263"
        Me.Mn24263.Size = New System.Drawing.Size(369, 26)
        Me.Mn24263.Text = "Ακαταχώρητες Κινήσεις Εργαζομένων"
        '
        'Mn24264
        '
        Me.Mn24.SetIndex(Me.Mn24264, CType(264, Short))
        Me.Mn24264.Name = "Mn24264"
        Me.Mn24264.Size = New System.Drawing.Size(369, 26)
        Me.Mn24264.Text = "Έλεγχος Δομής Βάσης Δεδομένων"
        '
        'Mn24265
        '
        Me.Mn24.SetIndex(Me.Mn24265, CType(265, Short))
        Me.Mn24265.Name = "Mn24265"
        Me.Mn24265.Size = New System.Drawing.Size(369, 26)
        Me.Mn24265.Text = "Προθεσμίες ΥΕΚΑ"
        '
        'Mn24266
        '
        Me.Mn24.SetIndex(Me.Mn24266, CType(266, Short))
        Me.Mn24266.Name = "Mn24266"
        Me.Mn24266.Size = New System.Drawing.Size(369, 26)
        Me.Mn24266.Text = "Αναμενόμενες Αποχωρήσεις"
        '
        'Mn24267
        '
        Me.Mn24.SetIndex(Me.Mn24267, CType(267, Short))
        Me.Mn24267.Name = "Mn24267"
        Me.Mn24267.Size = New System.Drawing.Size(369, 26)
        Me.Mn24267.Text = "Έλεγχος Αποστολών Α.Π.Δ."
        '
        'Mn24272
        '
        Me.Mn24.SetIndex(Me.Mn24272, CType(272, Short))
        Me.Mn24272.Name = "Mn24272"
        Me.Mn24272.Size = New System.Drawing.Size(369, 26)
        Me.Mn24272.Text = "Έλεγχος Αποστολών Φ.Μ.Υ."
        '
        'Mn24268
        '
        Me.Mn24.SetIndex(Me.Mn24268, CType(268, Short))
        Me.Mn24268.Name = "Mn24268"
        Me.Mn24268.Size = New System.Drawing.Size(369, 26)
        Me.Mn24268.Text = "Εργαζόμενοι κάτω των  25 ετών"
        '
        'Mn24269
        '
        Me.Mn24.SetIndex(Me.Mn24269, CType(269, Short))
        Me.Mn24269.Name = "Mn24269"
        Me.Mn24269.Size = New System.Drawing.Size(369, 26)
        Me.Mn24269.Text = "Ημερομηνίες Απενεργ/σης ή Συνεργασίας"
        '
        'MainMnu3
        '
        Me.MainMnu3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn4310, Me.Mn4311, Me.Mn4312, Me.Mn4313, Me.Mn4314, Me.Mn4315, Me.Mn4316, Me.Mn4317, Me.Mn4318, Me.Mn4319})
        Me.MainMnu3.Image = CType(resources.GetObject("MainMnu3.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu3, CType(3, Short))
        Me.MainMnu3.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu3.Name = "MainMnu3"
        Me.MainMnu3.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu3.Text = "M.I.S.                               ›"
        '
        'Mn4310
        '
        Me.Mn4.SetIndex(Me.Mn4310, CType(310, Short))
        Me.Mn4310.Name = "Mn4310"
        Me.Mn4310.Size = New System.Drawing.Size(370, 26)
        Me.Mn4310.Text = "Πρόβλεψη Κόστους Αποζημιώσεων"
        '
        'Mn4311
        '
        Me.Mn4.SetIndex(Me.Mn4311, CType(311, Short))
        Me.Mn4311.Name = "Mn4311"
        Me.Mn4311.Size = New System.Drawing.Size(370, 26)
        Me.Mn4311.Text = "Προϋπολογιστική Μισθοδοσία"
        '
        'Mn4312
        '
        Me.Mn4.SetIndex(Me.Mn4312, CType(312, Short))
        Me.Mn4312.Name = "Mn4312"
        Me.Mn4312.Size = New System.Drawing.Size(370, 26)
        Me.Mn4312.Text = "Υποχρεώσεις Εργοδοτών"
        '
        'Mn4313
        '
        Me.Mn4.SetIndex(Me.Mn4313, CType(313, Short))
        Me.Mn4313.Name = "Mn4313"
        Me.Mn4313.Size = New System.Drawing.Size(370, 26)
        Me.Mn4313.Text = "Αίτηση Καταβολής Εισφορών ΙΚΑ"
        '
        'Mn4314
        '
        Me.Mn4314.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn41460, Me.Mn41461, Me.Mn41462})
        Me.Mn4.SetIndex(Me.Mn4314, CType(314, Short))
        Me.Mn4314.Name = "Mn4314"
        Me.Mn4314.Size = New System.Drawing.Size(370, 26)
        Me.Mn4314.Text = "Υπολογιστικά Report"
        '
        'Mn41460
        '
        Me.Mn41.SetIndex(Me.Mn41460, CType(460, Short))
        Me.Mn41460.Name = "Mn41460"
        Me.Mn41460.Size = New System.Drawing.Size(217, 26)
        Me.Mn41460.Text = "Διαχείρηση Report"
        '
        'Mn41461
        '
        Me.Mn41.SetIndex(Me.Mn41461, CType(461, Short))
        Me.Mn41461.Name = "Mn41461"
        Me.Mn41461.Size = New System.Drawing.Size(217, 26)
        Me.Mn41461.Text = "Τύποι Υπολογισμού"
        '
        'Mn41462
        '
        Me.Mn41.SetIndex(Me.Mn41462, CType(462, Short))
        Me.Mn41462.Name = "Mn41462"
        Me.Mn41462.Size = New System.Drawing.Size(217, 26)
        Me.Mn41462.Text = "Φίλτρα Επιλογής"
        '
        'Mn4315
        '
        Me.Mn4.SetIndex(Me.Mn4315, CType(315, Short))
        Me.Mn4315.Name = "Mn4315"
        Me.Mn4315.Size = New System.Drawing.Size(370, 26)
        Me.Mn4315.Text = "Πρόγραμμα Εργασίας Ξενοδ/λων"
        '
        'Mn4316
        '
        Me.Mn4.SetIndex(Me.Mn4316, CType(316, Short))
        Me.Mn4316.Name = "Mn4316"
        Me.Mn4316.Size = New System.Drawing.Size(370, 26)
        Me.Mn4316.Text = "Απολογισμός Δώρων"
        '
        'Mn4317
        '
        Me.Mn4.SetIndex(Me.Mn4317, CType(317, Short))
        Me.Mn4317.Name = "Mn4317"
        Me.Mn4317.Size = New System.Drawing.Size(370, 26)
        Me.Mn4317.Text = "Στατιστικά Απασχόλησης Εργαζομένων"
        '
        'Mn4318
        '
        Me.Mn4.SetIndex(Me.Mn4318, CType(318, Short))
        Me.Mn4318.Name = "Mn4318"
        Me.Mn4318.Size = New System.Drawing.Size(370, 26)
        Me.Mn4318.Text = "Εκτύπωση Κωδικών Εργαζομένων"
        '
        'Mn4319
        '
        Me.Mn4.SetIndex(Me.Mn4319, CType(319, Short))
        Me.Mn4319.Name = "Mn4319"
        Me.Mn4319.Size = New System.Drawing.Size(370, 26)
        Me.Mn4319.Text = "Κόστος Αποζημιώσεων Συνταξιοδότησης"
        '
        'MainMnu4
        '
        Me.MainMnu4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn5600, Me.Mn5601, Me.Mn5602, Me.Mn5603, Me.Mn5604, Me.Mn5606})
        Me.MainMnu4.Image = CType(resources.GetObject("MainMnu4.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu4, CType(4, Short))
        Me.MainMnu4.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu4.Name = "MainMnu4"
        Me.MainMnu4.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu4.Text = "Οικοδομικά                   ›"
        '
        'Mn5600
        '
        Me.Mn5.SetIndex(Me.Mn5600, CType(600, Short))
        Me.Mn5600.Name = "Mn5600"
        Me.Mn5600.Size = New System.Drawing.Size(272, 26)
        Me.Mn5600.Text = "Κινήσεις"
        '
        'Mn5601
        '
        Me.Mn5.SetIndex(Me.Mn5601, CType(601, Short))
        Me.Mn5601.Name = "Mn5601"
        Me.Mn5601.Size = New System.Drawing.Size(272, 26)
        Me.Mn5601.Text = "Οικοδομικά Έργα"
        '
        'Mn5602
        '
        Me.Mn5.SetIndex(Me.Mn5602, CType(602, Short))
        Me.Mn5602.Name = "Mn5602"
        Me.Mn5602.Size = New System.Drawing.Size(272, 26)
        Me.Mn5602.Text = "Φάσεις Οικοδομής"
        '
        'Mn5603
        '
        Me.Mn5.SetIndex(Me.Mn5603, CType(603, Short))
        Me.Mn5603.Name = "Mn5603"
        Me.Mn5603.Size = New System.Drawing.Size(272, 26)
        Me.Mn5603.Text = "Ενημέρωση Μισθοδοσίας"
        '
        'Mn5604
        '
        Me.Mn5.SetIndex(Me.Mn5604, CType(604, Short))
        Me.Mn5604.Name = "Mn5604"
        Me.Mn5604.Size = New System.Drawing.Size(272, 26)
        Me.Mn5604.Text = "Υπολογισμός Αναδρομικών"
        '
        'Mn5606
        '
        Me.Mn5606.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn51607, Me.Mn51608, Me.Mn51609, Me.Mn51610, Me.Mn51611, Me.Mn51612, Me.Mn51617, Me.Mn51618})
        Me.Mn5.SetIndex(Me.Mn5606, CType(606, Short))
        Me.Mn5606.Name = "Mn5606"
        Me.Mn5606.Size = New System.Drawing.Size(272, 26)
        Me.Mn5606.Text = "Εκτυπώσεις"
        '
        'Mn51607
        '
        Me.Mn51.SetIndex(Me.Mn51607, CType(607, Short))
        Me.Mn51607.Name = "Mn51607"
        Me.Mn51607.Size = New System.Drawing.Size(369, 26)
        Me.Mn51607.Text = "Ευρετήριο Κινήσεων"
        '
        'Mn51608
        '
        Me.Mn51.SetIndex(Me.Mn51608, CType(608, Short))
        Me.Mn51608.Name = "Mn51608"
        Me.Mn51608.Size = New System.Drawing.Size(369, 26)
        Me.Mn51608.Text = "Μισθοδοτική Κατάσταση"
        '
        'Mn51609
        '
        Me.Mn51.SetIndex(Me.Mn51609, CType(609, Short))
        Me.Mn51609.Name = "Mn51609"
        Me.Mn51609.Size = New System.Drawing.Size(369, 26)
        Me.Mn51609.Text = "Αποδείξεις Πληρωμών"
        '
        'Mn51610
        '
        Me.Mn51610.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn52613, Me.Mn52614, Me.Mn52615, Me.Mn52616})
        Me.Mn51.SetIndex(Me.Mn51610, CType(610, Short))
        Me.Mn51610.Name = "Mn51610"
        Me.Mn51610.Size = New System.Drawing.Size(369, 26)
        Me.Mn51610.Text = "Αναλυτική Περιοδική Δήλωση"
        '
        'Mn52613
        '
        Me.Mn52.SetIndex(Me.Mn52613, CType(613, Short))
        Me.Mn52613.Name = "Mn52613"
        Me.Mn52613.Size = New System.Drawing.Size(225, 26)
        Me.Mn52613.Text = "Αναλυτική Δήλωση"
        '
        'Mn52614
        '
        Me.Mn52.SetIndex(Me.Mn52614, CType(614, Short))
        Me.Mn52614.Name = "Mn52614"
        Me.Mn52614.Size = New System.Drawing.Size(225, 26)
        Me.Mn52614.Text = "Συνοδευτικό Έντυπο"
        '
        'Mn52615
        '
        Me.Mn52.SetIndex(Me.Mn52615, CType(615, Short))
        Me.Mn52615.Name = "Mn52615"
        Me.Mn52615.Size = New System.Drawing.Size(225, 26)
        Me.Mn52615.Text = "Αρχείο Α.Π.Δ."
        '
        'Mn52616
        '
        Me.Mn52.SetIndex(Me.Mn52616, CType(616, Short))
        Me.Mn52616.Name = "Mn52616"
        Me.Mn52616.Size = New System.Drawing.Size(225, 26)
        Me.Mn52616.Text = "Βεβαίωση Εισφορών"
        '
        'Mn51611
        '
        Me.Mn51.SetIndex(Me.Mn51611, CType(611, Short))
        Me.Mn51611.Name = "Mn51611"
        Me.Mn51611.Size = New System.Drawing.Size(369, 26)
        Me.Mn51611.Text = "Λογιστικό Άρθρο"
        '
        'Mn51612
        '
        Me.Mn51.SetIndex(Me.Mn51612, CType(612, Short))
        Me.Mn51612.Name = "Mn51612"
        Me.Mn51612.Size = New System.Drawing.Size(369, 26)
        Me.Mn51612.Text = "Πραγματοποιηθέντα Ημερομίσθια"
        '
        'Mn51617
        '
        Me.Mn51.SetIndex(Me.Mn51617, CType(617, Short))
        Me.Mn51617.Name = "Mn51617"
        Me.Mn51617.Size = New System.Drawing.Size(369, 26)
        Me.Mn51617.Text = "Ημερήσιο Δελτίο Απασχολουμένων (E12)"
        '
        'Mn51618
        '
        Me.Mn51.SetIndex(Me.Mn51618, CType(618, Short))
        Me.Mn51618.Name = "Mn51618"
        Me.Mn51618.Size = New System.Drawing.Size(369, 26)
        Me.Mn51618.Text = "Υπεύθυνες Δηλώσεις"
        '
        'MainMnu5
        '
        Me.MainMnu5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn7700, Me.Mn7701, Me.Mn7702, Me.Mn7703, Me.Mn7704})
        Me.MainMnu5.Image = CType(resources.GetObject("MainMnu5.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu5, CType(5, Short))
        Me.MainMnu5.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu5.Name = "MainMnu5"
        Me.MainMnu5.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu5.Text = "Κυλιόμενα Ωράρια       ›"
        '
        'Mn7700
        '
        Me.Mn7.SetIndex(Me.Mn7700, CType(700, Short))
        Me.Mn7700.Name = "Mn7700"
        Me.Mn7700.Size = New System.Drawing.Size(278, 26)
        Me.Mn7700.Text = "Τμήματα Εταιρείας"
        '
        'Mn7701
        '
        Me.Mn7.SetIndex(Me.Mn7701, CType(701, Short))
        Me.Mn7701.Name = "Mn7701"
        Me.Mn7701.Size = New System.Drawing.Size(278, 26)
        Me.Mn7701.Text = "Παραγωγή Προγράμματος"
        '
        'Mn7702
        '
        Me.Mn7.SetIndex(Me.Mn7702, CType(702, Short))
        Me.Mn7702.Name = "Mn7702"
        Me.Mn7702.Size = New System.Drawing.Size(278, 26)
        Me.Mn7702.Text = "Εκτύπωση Προγράμματος"
        '
        'Mn7703
        '
        Me.Mn7.SetIndex(Me.Mn7703, CType(703, Short))
        Me.Mn7703.Name = "Mn7703"
        Me.Mn7703.Size = New System.Drawing.Size(278, 26)
        Me.Mn7703.Text = "Ενημέρωση Μισθοδοσίας"
        '
        'Mn7704
        '
        Me.Mn7.SetIndex(Me.Mn7704, CType(704, Short))
        Me.Mn7704.Name = "Mn7704"
        Me.Mn7704.Size = New System.Drawing.Size(278, 26)
        Me.Mn7704.Text = "Μαζική Διαγραφή Κινήσεων"
        '
        'MainMnu6
        '
        Me.MainMnu6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn72750, Me.Mn72751, Me.Mn72752, Me.Mn72753})
        Me.MainMnu6.Image = CType(resources.GetObject("MainMnu6.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu6, CType(6, Short))
        Me.MainMnu6.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu6.Name = "MainMnu6"
        Me.MainMnu6.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu6.Text = "Δ.Ε.Η.                              ›"
        '
        'Mn72750
        '
        Me.Mn72.SetIndex(Me.Mn72750, CType(750, Short))
        Me.Mn72750.Name = "Mn72750"
        Me.Mn72750.Size = New System.Drawing.Size(279, 26)
        Me.Mn72750.Text = "Πρόγραμμα Ωρων Εργασίας"
        '
        'Mn72751
        '
        Me.Mn72.SetIndex(Me.Mn72751, CType(751, Short))
        Me.Mn72751.Name = "Mn72751"
        Me.Mn72751.Size = New System.Drawing.Size(279, 26)
        Me.Mn72751.Text = "Ενημέρωση Μισθοδοσίας"
        '
        'Mn72752
        '
        Me.Mn72.SetIndex(Me.Mn72752, CType(752, Short))
        Me.Mn72752.Name = "Mn72752"
        Me.Mn72752.Size = New System.Drawing.Size(279, 26)
        Me.Mn72752.Text = "Λογιστικό Άρθρο"
        '
        'Mn72753
        '
        Me.Mn72.SetIndex(Me.Mn72753, CType(753, Short))
        Me.Mn72753.Name = "Mn72753"
        Me.Mn72753.Size = New System.Drawing.Size(279, 26)
        Me.Mn72753.Text = "Αποδείξεις Πληρωμών"
        '
        'MainMnu7
        '
        Me.MainMnu7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu71470, Me.Mnu71471, Me.Mnu71472})
        Me.MainMnu7.Image = CType(resources.GetObject("MainMnu7.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu7, CType(7, Short))
        Me.MainMnu7.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu7.Name = "MainMnu7"
        Me.MainMnu7.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu7.Text = "Ρολόι                              ›"
        '
        'Mnu71470
        '
        Me.Mnu71.SetIndex(Me.Mnu71470, CType(470, Short))
        Me.Mnu71470.Name = "Mnu71470"
        Me.Mnu71470.Size = New System.Drawing.Size(266, 26)
        Me.Mnu71470.Text = "Εισαγωγή Μισθοδοσίας"
        '
        'Mnu71471
        '
        Me.Mnu71.SetIndex(Me.Mnu71471, CType(471, Short))
        Me.Mnu71471.Name = "Mnu71471"
        Me.Mnu71471.Size = New System.Drawing.Size(266, 26)
        Me.Mnu71471.Text = "Παράμετροι Εργαζομένων"
        '
        'Mnu71472
        '
        Me.Mnu71.SetIndex(Me.Mnu71472, CType(472, Short))
        Me.Mnu71472.Name = "Mnu71472"
        Me.Mnu71472.Size = New System.Drawing.Size(266, 26)
        Me.Mnu71472.Text = "Δομή Αρχείου Εισόδου"
        '
        'MainMnu8
        '
        Me.MainMnu8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu81480, Me.Mnu81481, Me.Mnu81482})
        Me.MainMnu8.Image = CType(resources.GetObject("MainMnu8.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu8, CType(8, Short))
        Me.MainMnu8.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu8.Name = "MainMnu8"
        Me.MainMnu8.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu8.Text = "Μερίσματα                   ›"
        '
        'Mnu81480
        '
        Me.Mnu81.SetIndex(Me.Mnu81480, CType(480, Short))
        Me.Mnu81480.Name = "Mnu81480"
        Me.Mnu81480.Size = New System.Drawing.Size(318, 26)
        Me.Mnu81480.Text = "Υπόχρεοι"
        '
        'Mnu81481
        '
        Me.Mnu81.SetIndex(Me.Mnu81481, CType(481, Short))
        Me.Mnu81481.Name = "Mnu81481"
        Me.Mnu81481.Size = New System.Drawing.Size(318, 26)
        Me.Mnu81481.Text = "Αρχείο Βεβαιώσεων Αποδοχών"
        '
        'Mnu81482
        '
        Me.Mnu81.SetIndex(Me.Mnu81482, CType(482, Short))
        Me.Mnu81482.Name = "Mnu81482"
        Me.Mnu81482.Size = New System.Drawing.Size(318, 26)
        Me.Mnu81482.Text = "Αναλυτικός Πίνακας Μερισμάτων"
        '
        'MainMnu9
        '
        Me.MainMnu9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn6400, Me.Mn6401, Me.Mn6402, Me.Mn6403, Me.Mn6404, Me.Mn6405, Me.Mn6407, Me.Mn6408, Me.Mn6409, Me.Mn6453, Me.Mn6454, Me.Mn6455, Me.Mn6456, Me.Mn6457, Me.Mn6458, Me.Mn6459, Me.Mn6463})
        Me.MainMnu9.Image = CType(resources.GetObject("MainMnu9.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu9, CType(9, Short))
        Me.MainMnu9.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu9.Name = "MainMnu9"
        Me.MainMnu9.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu9.Text = "Βοηθητικές                   ›"
        '
        'Mn6400
        '
        Me.Mn6400.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn61500, Me.Mn61501, Me.Mn61502, Me.Mn61503, Me.Mn61504, Me.Mn61505, Me.Mn61506, Me.Mn61507, Me.Mn61508})
        Me.Mn6.SetIndex(Me.Mn6400, CType(400, Short))
        Me.Mn6400.Name = "Mn6400"
        Me.Mn6400.Size = New System.Drawing.Size(382, 26)
        Me.Mn6400.Text = "Εργασίες Αρχείων"
        '
        'Mn61500
        '
        Me.Mn61.SetIndex(Me.Mn61500, CType(500, Short))
        Me.Mn61500.Name = "Mn61500"
        Me.Mn61500.Size = New System.Drawing.Size(330, 26)
        Me.Mn61500.Text = "Αλλαγές Εκδόσεων"
        '
        'Mn61501
        '
        Me.Mn61.SetIndex(Me.Mn61501, CType(501, Short))
        Me.Mn61501.Name = "Mn61501"
        Me.Mn61501.Size = New System.Drawing.Size(330, 26)
        Me.Mn61501.Text = "Φύλαξη-Φόρτωση Αρχείων"
        '
        'Mn61502
        '
        Me.Mn61.SetIndex(Me.Mn61502, CType(502, Short))
        Me.Mn61502.Name = "Mn61502"
        Me.Mn61502.Size = New System.Drawing.Size(330, 26)
        Me.Mn61502.Text = "Φύλαξη-Φόρτωση Εταιρείας"
        '
        'Mn61503
        '
        Me.Mn61.SetIndex(Me.Mn61503, CType(503, Short))
        Me.Mn61503.Name = "Mn61503"
        Me.Mn61503.Size = New System.Drawing.Size(330, 26)
        Me.Mn61503.Text = "Διαγραφή Έτους"
        '
        'Mn61504
        '
        Me.Mn61.SetIndex(Me.Mn61504, CType(504, Short))
        Me.Mn61504.Name = "Mn61504"
        Me.Mn61504.Size = New System.Drawing.Size(330, 26)
        Me.Mn61504.Text = "Ενημέρωση Συμβάσεων"
        '
        'Mn61505
        '
        Me.Mn61.SetIndex(Me.Mn61505, CType(505, Short))
        Me.Mn61505.Name = "Mn61505"
        Me.Mn61505.Size = New System.Drawing.Size(330, 26)
        Me.Mn61505.Text = "Σύνδεση RDBMS"
        '
        'Mn61506
        '
        Me.Mn61.SetIndex(Me.Mn61506, CType(506, Short))
        Me.Mn61506.Name = "Mn61506"
        Me.Mn61506.Size = New System.Drawing.Size(330, 26)
        Me.Mn61506.Text = "Διαγραφή Κινήσεων "
        '
        'Mn61507
        '
        Me.Mn61.SetIndex(Me.Mn61507, CType(507, Short))
        Me.Mn61507.Name = "Mn61507"
        Me.Mn61507.Size = New System.Drawing.Size(330, 26)
        Me.Mn61507.Text = "Αντιγραφή Εργαζομένων-Κινήσεων"
        '
        'Mn61508
        '
        Me.Mn61.SetIndex(Me.Mn61508, CType(508, Short))
        Me.Mn61508.Name = "Mn61508"
        Me.Mn61508.Size = New System.Drawing.Size(330, 26)
        Me.Mn61508.Text = "Εγχειρίδιο Χρήσης"
        '
        'Mn6401
        '
        Me.Mn6401.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn62510, Me.Mn62511, Me.Mn62512, Me.Mn62513, Me.Mn62514, Me.Mn62515, Me.Mn62516, Me.Mn62517, Me.Mn62518, Me.Mn62519, Me.Mn62523, Me.Mn62524})
        Me.Mn6.SetIndex(Me.Mn6401, CType(401, Short))
        Me.Mn6401.Name = "Mn6401"
        Me.Mn6401.Size = New System.Drawing.Size(382, 26)
        Me.Mn6401.Text = "Γενικές Εργασίες"
        '
        'Mn62510
        '
        Me.Mn62.SetIndex(Me.Mn62510, CType(510, Short))
        Me.Mn62510.Name = "Mn62510"
        Me.Mn62510.Size = New System.Drawing.Size(294, 26)
        Me.Mn62510.Text = "Αλλαγή Ημερομηνίας"
        '
        'Mn62511
        '
        Me.Mn62.SetIndex(Me.Mn62511, CType(511, Short))
        Me.Mn62511.Name = "Mn62511"
        Me.Mn62511.Size = New System.Drawing.Size(294, 26)
        Me.Mn62511.Text = "Ορισμός Μενού Χρηστών"
        '
        'Mn62512
        '
        Me.Mn62.SetIndex(Me.Mn62512, CType(512, Short))
        Me.Mn62512.Name = "Mn62512"
        Me.Mn62512.Size = New System.Drawing.Size(294, 26)
        Me.Mn62512.Text = "Κωδικοί Ασφαλείας"
        '
        'Mn62513
        '
        Me.Mn62.SetIndex(Me.Mn62513, CType(513, Short))
        Me.Mn62513.Name = "Mn62513"
        Me.Mn62513.Size = New System.Drawing.Size(294, 26)
        Me.Mn62513.Text = "Αλλαγή Χρωμάτων"
        '
        'Mn62514
        '
        Me.Mn62.SetIndex(Me.Mn62514, CType(514, Short))
        Me.Mn62514.Name = "Mn62514"
        Me.Mn62514.Size = New System.Drawing.Size(294, 26)
        Me.Mn62514.Text = "Live Support"
        '
        'Mn62515
        '
        Me.Mn62.SetIndex(Me.Mn62515, CType(515, Short))
        Me.Mn62515.Name = "Mn62515"
        Me.Mn62515.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.Mn62515.Size = New System.Drawing.Size(294, 26)
        Me.Mn62515.Text = "Live Update"
        '
        'Mn62516
        '
        Me.Mn62.SetIndex(Me.Mn62516, CType(516, Short))
        Me.Mn62516.Name = "Mn62516"
        Me.Mn62516.Size = New System.Drawing.Size(294, 26)
        Me.Mn62516.Text = "Δημιουργία Μπάρας Εργασίας"
        '
        'Mn62517
        '
        Me.Mn62.SetIndex(Me.Mn62517, CType(517, Short))
        Me.Mn62517.Name = "Mn62517"
        Me.Mn62517.Size = New System.Drawing.Size(294, 26)
        Me.Mn62517.Text = "Οριζόμενες Εκτυπώσεις"
        '
        'Mn62518
        '
        Me.Mn62.SetIndex(Me.Mn62518, CType(518, Short))
        Me.Mn62518.Name = "Mn62518"
        Me.Mn62518.Size = New System.Drawing.Size(294, 26)
        Me.Mn62518.Text = "Εκτύπωση Κενών Εντύπων"
        '
        'Mn62519
        '
        Me.Mn62.SetIndex(Me.Mn62519, CType(519, Short))
        Me.Mn62519.Name = "Mn62519"
        Me.Mn62519.Size = New System.Drawing.Size(294, 26)
        Me.Mn62519.Text = "Χρήσιμα Internet Links"
        '
        'Mn62523
        '
        Me.Mn62.SetIndex(Me.Mn62523, CType(523, Short))
        Me.Mn62523.Name = "Mn62523"
        Me.Mn62523.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.Mn62523.Size = New System.Drawing.Size(294, 26)
        Me.Mn62523.Text = "Αριθμομηχανή"
        '
        'Mn62524
        '
        Me.Mn62.SetIndex(Me.Mn62524, CType(524, Short))
        Me.Mn62524.Name = "Mn62524"
        Me.Mn62524.Size = New System.Drawing.Size(294, 26)
        Me.Mn62524.Text = "Custom Εφαρμογές"
        '
        'Mn6402
        '
        Me.Mn6.SetIndex(Me.Mn6402, CType(402, Short))
        Me.Mn6402.Name = "Mn6402"
        Me.Mn6402.Size = New System.Drawing.Size(382, 26)
        Me.Mn6402.Text = "Γενικές Παράμετροι"
        '
        'Mn6403
        '
        Me.Mn6.SetIndex(Me.Mn6403, CType(403, Short))
        Me.Mn6403.Name = "Mn6403"
        Me.Mn6403.Size = New System.Drawing.Size(382, 26)
        Me.Mn6403.Text = "Αρχείο Τραπεζών"
        '
        'Mn6404
        '
        Me.Mn6404.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn63520, Me.Mn63521, Me.Mn63522})
        Me.Mn6.SetIndex(Me.Mn6404, CType(404, Short))
        Me.Mn6404.Name = "Mn6404"
        Me.Mn6404.Size = New System.Drawing.Size(382, 26)
        Me.Mn6404.Text = "Οριστικοποίηση"
        '
        'Mn63520
        '
        Me.Mn63.SetIndex(Me.Mn63520, CType(520, Short))
        Me.Mn63520.Name = "Mn63520"
        Me.Mn63520.Size = New System.Drawing.Size(311, 26)
        Me.Mn63520.Text = "Προσωρινών Δηλώσεων"
        '
        'Mn63521
        '
        Me.Mn63.SetIndex(Me.Mn63521, CType(521, Short))
        Me.Mn63521.Name = "Mn63521"
        Me.Mn63521.Size = New System.Drawing.Size(311, 26)
        Me.Mn63521.Text = "Οριστικής Δήλωσης"
        '
        'Mn63522
        '
        Me.Mn63.SetIndex(Me.Mn63522, CType(522, Short))
        Me.Mn63522.Name = "Mn63522"
        Me.Mn63522.Size = New System.Drawing.Size(311, 26)
        Me.Mn63522.Text = "Αναλυτικής Περιοδικής Δήλωσης"
        '
        'Mn6405
        '
        Me.Mn6.SetIndex(Me.Mn6405, CType(405, Short))
        Me.Mn6405.Name = "Mn6405"
        Me.Mn6405.Size = New System.Drawing.Size(382, 26)
        Me.Mn6405.Text = "Ενημέρωση Προϋπηρεσίας Εποχικών"
        '
        'Mn6407
        '
        Me.Mn6407.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn64754, Me.Mn64755})
        Me.Mn6.SetIndex(Me.Mn6407, CType(407, Short))
        Me.Mn6407.Name = "Mn6407"
        Me.Mn6407.Size = New System.Drawing.Size(382, 26)
        Me.Mn6407.Text = "Παράμετροι Σύνδεσης"
        '
        'Mn64754
        '
        Me.Mn64.SetIndex(Me.Mn64754, CType(754, Short))
        Me.Mn64754.Name = "Mn64754"
        Me.Mn64754.Size = New System.Drawing.Size(275, 26)
        Me.Mn64754.Text = "Τoποθεσία Εσόδων-Εξόδων"
        '
        'Mn64755
        '
        Me.Mn64.SetIndex(Me.Mn64755, CType(755, Short))
        Me.Mn64755.Name = "Mn64755"
        Me.Mn64755.Size = New System.Drawing.Size(275, 26)
        Me.Mn64755.Text = "Σύνδεση Εταιρειών"
        '
        'Mn6408
        '
        Me.Mn6.SetIndex(Me.Mn6408, CType(408, Short))
        Me.Mn6408.Name = "Mn6408"
        Me.Mn6408.Size = New System.Drawing.Size(382, 26)
        Me.Mn6408.Text = "Εισαγωγή Κινήσεων Ελεύθερου Ωραρίου"
        '
        'Mn6409
        '
        Me.Mn6.SetIndex(Me.Mn6409, CType(409, Short))
        Me.Mn6409.Name = "Mn6409"
        Me.Mn6409.Size = New System.Drawing.Size(382, 26)
        Me.Mn6409.Text = "Εισαγωγή Κινήσεων Υπερωριών"
        '
        'Mn6453
        '
        Me.Mn6.SetIndex(Me.Mn6453, CType(453, Short))
        Me.Mn6453.Name = "Mn6453"
        Me.Mn6453.Size = New System.Drawing.Size(382, 26)
        Me.Mn6453.Text = "Υπολογισμός Αναστολής 3ου/2020"
        '
        'Mn6454
        '
        Me.Mn6.SetIndex(Me.Mn6454, CType(454, Short))
        Me.Mn6454.Name = "Mn6454"
        Me.Mn6454.Size = New System.Drawing.Size(382, 26)
        Me.Mn6454.Text = "Υπολογισμός Αναστολής 4ου-ΔΠ/2020"
        '
        'Mn6455
        '
        Me.Mn6.SetIndex(Me.Mn6455, CType(455, Short))
        Me.Mn6455.Name = "Mn6455"
        Me.Mn6455.Size = New System.Drawing.Size(382, 26)
        Me.Mn6455.Text = "Υπολογισμός Αναστολής 5ου-12ου/2020"
        '
        'Mn6456
        '
        Me.Mn6.SetIndex(Me.Mn6456, CType(456, Short))
        Me.Mn6456.Name = "Mn6456"
        Me.Mn6456.Size = New System.Drawing.Size(382, 26)
        Me.Mn6456.Text = "Υπολογισμός Αναστολών 2021"
        '
        'Mn6457
        '
        Me.Mn6.SetIndex(Me.Mn6457, CType(457, Short))
        Me.Mn6457.Name = "Mn6457"
        Me.Mn6457.Size = New System.Drawing.Size(382, 26)
        Me.Mn6457.Text = "Υπολ/μος  Αποζημίωσης Αδείας Ξενοδ/λων"
        '
        'Mn6458
        '
        Me.Mn6.SetIndex(Me.Mn6458, CType(458, Short))
        Me.Mn6458.Name = "Mn6458"
        Me.Mn6458.Size = New System.Drawing.Size(382, 26)
        Me.Mn6458.Text = "Υπολογισμός Αποζ. Αδείας,ΔΧ 2020"
        '
        'Mn6459
        '
        Me.Mn6.SetIndex(Me.Mn6459, CType(459, Short))
        Me.Mn6459.Name = "Mn6459"
        Me.Mn6459.Size = New System.Drawing.Size(382, 26)
        Me.Mn6459.Text = "Υπολογισμός Υπολοίπων Αδειών-ΕΑ"
        '
        'Mn6463
        '
        Me.Mn6.SetIndex(Me.Mn6463, CType(463, Short))
        Me.Mn6463.Name = "Mn6463"
        Me.Mn6463.Size = New System.Drawing.Size(382, 26)
        Me.Mn6463.Text = "Υπολογισμός Αναστολών 2022"
        '
        'MainMnu10
        '
        Me.MainMnu10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn1000, Me.Mn1100, Me.Mn1200, Me.Mn1300})
        Me.MainMnu10.Image = CType(resources.GetObject("MainMnu10.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu10, CType(10, Short))
        Me.MainMnu10.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.MainMnu10.Name = "MainMnu10"
        Me.MainMnu10.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu10.Text = "Εξατομίκευση               ›"
        '
        'Mn1000
        '
        Me.Mn1000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn1001, Me.Mn1002, Me.Mn1003, Me.Mn1004, Me.Mn1005, Me.Mn1006, Me.Mn1007, Me.Mn1008, Me.Mn1009, Me.Mn1010, Me.Mn1011, Me.Mn1012, Me.Mn1013, Me.Mn1014, Me.Mn1015, Me.Mn1016, Me.Mn1033})
        Me.Mn1000.Name = "Mn1000"
        Me.Mn1000.Size = New System.Drawing.Size(176, 26)
        Me.Mn1000.Text = "Dark Version"
        '
        'Mn1001
        '
        Me.Mn1001.Name = "Mn1001"
        Me.Mn1001.Size = New System.Drawing.Size(170, 26)
        Me.Mn1001.Text = "Noble"
        '
        'Mn1002
        '
        Me.Mn1002.Name = "Mn1002"
        Me.Mn1002.Size = New System.Drawing.Size(170, 26)
        Me.Mn1002.Text = "Fortitude"
        '
        'Mn1003
        '
        Me.Mn1003.Name = "Mn1003"
        Me.Mn1003.Size = New System.Drawing.Size(170, 26)
        Me.Mn1003.Text = "Indigo"
        '
        'Mn1004
        '
        Me.Mn1004.Name = "Mn1004"
        Me.Mn1004.Size = New System.Drawing.Size(170, 26)
        Me.Mn1004.Text = "Rhapsody"
        '
        'Mn1005
        '
        Me.Mn1005.Name = "Mn1005"
        Me.Mn1005.Size = New System.Drawing.Size(170, 26)
        Me.Mn1005.Text = "Intuition"
        '
        'Mn1006
        '
        Me.Mn1006.Name = "Mn1006"
        Me.Mn1006.Size = New System.Drawing.Size(170, 26)
        Me.Mn1006.Text = "Integrity"
        '
        'Mn1007
        '
        Me.Mn1007.Name = "Mn1007"
        Me.Mn1007.Size = New System.Drawing.Size(170, 26)
        Me.Mn1007.Text = "Affinity"
        '
        'Mn1008
        '
        Me.Mn1008.Name = "Mn1008"
        Me.Mn1008.Size = New System.Drawing.Size(170, 26)
        Me.Mn1008.Text = "Concord"
        '
        'Mn1009
        '
        Me.Mn1009.Name = "Mn1009"
        Me.Mn1009.Size = New System.Drawing.Size(170, 26)
        Me.Mn1009.Text = "Serendipity"
        '
        'Mn1010
        '
        Me.Mn1010.Name = "Mn1010"
        Me.Mn1010.Size = New System.Drawing.Size(170, 26)
        Me.Mn1010.Text = "Luminosity"
        '
        'Mn1011
        '
        Me.Mn1011.Name = "Mn1011"
        Me.Mn1011.Size = New System.Drawing.Size(170, 26)
        Me.Mn1011.Text = "Utopia"
        '
        'Mn1012
        '
        Me.Mn1012.Name = "Mn1012"
        Me.Mn1012.Size = New System.Drawing.Size(170, 26)
        Me.Mn1012.Text = "Safety"
        '
        'Mn1013
        '
        Me.Mn1013.Name = "Mn1013"
        Me.Mn1013.Size = New System.Drawing.Size(170, 26)
        Me.Mn1013.Text = "Planitarium"
        '
        'Mn1014
        '
        Me.Mn1014.Name = "Mn1014"
        Me.Mn1014.Size = New System.Drawing.Size(170, 26)
        Me.Mn1014.Text = "Achievement"
        '
        'Mn1015
        '
        Me.Mn1015.Name = "Mn1015"
        Me.Mn1015.Size = New System.Drawing.Size(170, 26)
        Me.Mn1015.Text = "Graphic"
        '
        'Mn1016
        '
        Me.Mn1016.Name = "Mn1016"
        Me.Mn1016.Size = New System.Drawing.Size(170, 26)
        Me.Mn1016.Text = "Quantum"
        '
        'Mn1033
        '
        Me.Mn1033.Name = "Mn1033"
        Me.Mn1033.Size = New System.Drawing.Size(170, 26)
        Me.Mn1033.Text = "Έξοδος"
        '
        'Mn1100
        '
        Me.Mn1100.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn1017, Me.Mn1018, Me.Mn1019, Me.Mn1020, Me.Mn1021, Me.Mn1022, Me.Mn1023, Me.Mn1024, Me.Mn1025, Me.Mn1026, Me.Mn1027, Me.Mn1028, Me.Mn1029, Me.Mn1030, Me.Mn1031, Me.Mn1032, Me.Mn1034})
        Me.Mn1100.Name = "Mn1100"
        Me.Mn1100.Size = New System.Drawing.Size(176, 26)
        Me.Mn1100.Text = "Light Version"
        '
        'Mn1017
        '
        Me.Mn1017.Name = "Mn1017"
        Me.Mn1017.Size = New System.Drawing.Size(186, 26)
        Me.Mn1017.Text = "Aurora"
        '
        'Mn1018
        '
        Me.Mn1018.Name = "Mn1018"
        Me.Mn1018.Size = New System.Drawing.Size(186, 26)
        Me.Mn1018.Text = "Iceberg"
        '
        'Mn1019
        '
        Me.Mn1019.Name = "Mn1019"
        Me.Mn1019.Size = New System.Drawing.Size(186, 26)
        Me.Mn1019.Text = "Metro"
        '
        'Mn1020
        '
        Me.Mn1020.Name = "Mn1020"
        Me.Mn1020.Size = New System.Drawing.Size(186, 26)
        Me.Mn1020.Text = "Disney"
        '
        'Mn1021
        '
        Me.Mn1021.Name = "Mn1021"
        Me.Mn1021.Size = New System.Drawing.Size(186, 26)
        Me.Mn1021.Text = "Lake"
        '
        'Mn1022
        '
        Me.Mn1022.Name = "Mn1022"
        Me.Mn1022.Size = New System.Drawing.Size(186, 26)
        Me.Mn1022.Text = "Wildsee"
        '
        'Mn1023
        '
        Me.Mn1023.Name = "Mn1023"
        Me.Mn1023.Size = New System.Drawing.Size(186, 26)
        Me.Mn1023.Text = "Buildings"
        '
        'Mn1024
        '
        Me.Mn1024.Name = "Mn1024"
        Me.Mn1024.Size = New System.Drawing.Size(186, 26)
        Me.Mn1024.Text = "Horses"
        '
        'Mn1025
        '
        Me.Mn1025.Name = "Mn1025"
        Me.Mn1025.Size = New System.Drawing.Size(186, 26)
        Me.Mn1025.Text = "Railway Station"
        '
        'Mn1026
        '
        Me.Mn1026.Name = "Mn1026"
        Me.Mn1026.Size = New System.Drawing.Size(186, 26)
        Me.Mn1026.Text = "Beach"
        '
        'Mn1027
        '
        Me.Mn1027.Name = "Mn1027"
        Me.Mn1027.Size = New System.Drawing.Size(186, 26)
        Me.Mn1027.Text = "Amsterdam"
        '
        'Mn1028
        '
        Me.Mn1028.Name = "Mn1028"
        Me.Mn1028.Size = New System.Drawing.Size(186, 26)
        Me.Mn1028.Text = "Meteora"
        '
        'Mn1029
        '
        Me.Mn1029.Name = "Mn1029"
        Me.Mn1029.Size = New System.Drawing.Size(186, 26)
        Me.Mn1029.Text = "Venice"
        '
        'Mn1030
        '
        Me.Mn1030.Name = "Mn1030"
        Me.Mn1030.Size = New System.Drawing.Size(186, 26)
        Me.Mn1030.Text = "Paris"
        '
        'Mn1031
        '
        Me.Mn1031.Name = "Mn1031"
        Me.Mn1031.Size = New System.Drawing.Size(186, 26)
        Me.Mn1031.Text = "Seville"
        '
        'Mn1032
        '
        Me.Mn1032.Name = "Mn1032"
        Me.Mn1032.Size = New System.Drawing.Size(186, 26)
        Me.Mn1032.Text = "Plouzane"
        '
        'Mn1034
        '
        Me.Mn1034.Name = "Mn1034"
        Me.Mn1034.Size = New System.Drawing.Size(186, 26)
        Me.Mn1034.Text = "Έξοδος"
        '
        'Mn1200
        '
        Me.Mn1200.Image = CType(resources.GetObject("Mn1200.Image"), System.Drawing.Image)
        Me.Mn1200.Name = "Mn1200"
        Me.Mn1200.Size = New System.Drawing.Size(176, 26)
        Me.Mn1200.Text = "Disable Photo"
        '
        'Mn1300
        '
        Me.Mn1300.Image = CType(resources.GetObject("Mn1300.Image"), System.Drawing.Image)
        Me.Mn1300.Name = "Mn1300"
        Me.Mn1300.Size = New System.Drawing.Size(176, 26)
        Me.Mn1300.Text = "Disable News"
        '
        'MainMnu11
        '
        Me.MainMnu11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn111, Me.Mn112, Me.Mn113, Me.Mn114})
        Me.MainMnu11.Image = CType(resources.GetObject("MainMnu11.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu11, CType(11, Short))
        Me.MainMnu11.Name = "MainMnu11"
        Me.MainMnu11.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu11.Text = "Εκπαιδευτ. Videos       ›"
        '
        'Mn111
        '
        Me.Mn111.Name = "Mn111"
        Me.Mn111.Size = New System.Drawing.Size(190, 26)
        Me.Mn111.Text = "Ergasia™"
        '
        'Mn112
        '
        Me.Mn112.Name = "Mn112"
        Me.Mn112.Size = New System.Drawing.Size(190, 26)
        Me.Mn112.Text = "Eyforia™"
        '
        'Mn113
        '
        Me.Mn113.Name = "Mn113"
        Me.Mn113.Size = New System.Drawing.Size(190, 26)
        Me.Mn113.Text = "Emporio Suite™"
        '
        'Mn114
        '
        Me.Mn114.Name = "Mn114"
        Me.Mn114.Size = New System.Drawing.Size(190, 26)
        Me.Mn114.Text = "Webinars"
        '
        'MainMnu12
        '
        Me.MainMnu12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn121, Me.Mn122, Me.Mn123, Me.Mn124})
        Me.MainMnu12.Image = CType(resources.GetObject("MainMnu12.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu12, CType(12, Short))
        Me.MainMnu12.Name = "MainMnu12"
        Me.MainMnu12.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu12.Text = "Γνωσιακή Βάση           ›"
        '
        'Mn121
        '
        Me.Mn121.Name = "Mn121"
        Me.Mn121.Size = New System.Drawing.Size(223, 26)
        Me.Mn121.Text = "Φορολογική Βάση"
        '
        'Mn122
        '
        Me.Mn122.Name = "Mn122"
        Me.Mn122.Size = New System.Drawing.Size(223, 26)
        Me.Mn122.Text = "FAQ Ergasia™"
        '
        'Mn123
        '
        Me.Mn123.Name = "Mn123"
        Me.Mn123.Size = New System.Drawing.Size(223, 26)
        Me.Mn123.Text = "FAQ Eyforia™"
        '
        'Mn124
        '
        Me.Mn124.Name = "Mn124"
        Me.Mn124.Size = New System.Drawing.Size(223, 26)
        Me.Mn124.Text = "FAQ Emporio Suite™"
        '
        'MainMnu13
        '
        Me.MainMnu13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn131, Me.Mn132, Me.Mn133})
        Me.MainMnu13.Image = CType(resources.GetObject("MainMnu13.Image"), System.Drawing.Image)
        Me.MainMnuArray.SetIndex(Me.MainMnu13, CType(13, Short))
        Me.MainMnu13.Name = "MainMnu13"
        Me.MainMnu13.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu13.Text = "Zentrova Web             ›"
        '
        'Mn131
        '
        Me.Mn131.Image = CType(resources.GetObject("Mn131.Image"), System.Drawing.Image)
        Me.Mn131.Name = "Mn131"
        Me.Mn131.Size = New System.Drawing.Size(145, 26)
        Me.Mn131.Text = "Website"
        '
        'Mn132
        '
        Me.Mn132.Image = CType(resources.GetObject("Mn132.Image"), System.Drawing.Image)
        Me.Mn132.Name = "Mn132"
        Me.Mn132.Size = New System.Drawing.Size(145, 26)
        Me.Mn132.Text = "Facebook"
        '
        'Mn133
        '
        Me.Mn133.Image = CType(resources.GetObject("Mn133.Image"), System.Drawing.Image)
        Me.Mn133.Name = "Mn133"
        Me.Mn133.Size = New System.Drawing.Size(145, 26)
        Me.Mn133.Text = "Youtube"
        '
        'MainMnu14
        '
        Me.MainMnu14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn1700, Me.Mn1701})
        Me.MainMnu14.Image = CType(resources.GetObject("MainMnu14.Image"), System.Drawing.Image)
        Me.MainMnu14.Name = "MainMnu14"
        Me.MainMnu14.Size = New System.Drawing.Size(194, 25)
        Me.MainMnu14.Text = "Επιλογή Μενού             ›"
        '
        'Mn1700
        '
        Me.Mn1700.Name = "Mn1700"
        Me.Mn1700.Size = New System.Drawing.Size(201, 26)
        Me.Mn1700.Text = "Οριζόντιο Μενού"
        '
        'Mn1701
        '
        Me.Mn1701.Name = "Mn1701"
        Me.Mn1701.Size = New System.Drawing.Size(201, 26)
        Me.Mn1701.Text = "Κάθετο Μενού"
        '
        'IntTmr0
        '
        Me.IntTmr.SetIndex(Me.IntTmr0, CType(0, Short))
        Me.IntTmr0.Interval = 45000
        '
        'Stbar
        '
        Me.Stbar.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.StbarArray.SetIndex(Me.Stbar, CType(0, Short))
        Me.Stbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Stbar0Panel1, Me.Stbar0Panel2, Me.Stbar0Panel3, Me.Stbar0Panel4, Me.Stbar0Panel5, Me.Stbar0Panel6, Me.Stbar0Panel7})
        Me.Stbar.Location = New System.Drawing.Point(211, 500)
        Me.Stbar.Name = "Stbar"
        Me.Stbar.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.Stbar.Size = New System.Drawing.Size(945, 25)
        Me.Stbar.TabIndex = 1
        '
        'Stbar0Panel1
        '
        Me.Stbar0Panel1.AutoSize = False
        Me.Stbar0Panel1.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel1.Name = "Stbar0Panel1"
        Me.Stbar0Panel1.Size = New System.Drawing.Size(502, 25)
        Me.Stbar0Panel1.Spring = True
        Me.Stbar0Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stbar0Panel2
        '
        Me.Stbar0Panel2.AutoSize = False
        Me.Stbar0Panel2.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel2.Name = "Stbar0Panel2"
        Me.Stbar0Panel2.Size = New System.Drawing.Size(321, 25)
        Me.Stbar0Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stbar0Panel3
        '
        Me.Stbar0Panel3.AutoSize = False
        Me.Stbar0Panel3.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel3.Enabled = False
        Me.Stbar0Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel3.Name = "Stbar0Panel3"
        Me.Stbar0Panel3.Size = New System.Drawing.Size(45, 25)
        Me.Stbar0Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stbar0Panel4
        '
        Me.Stbar0Panel4.AutoSize = False
        Me.Stbar0Panel4.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel4.Name = "Stbar0Panel4"
        Me.Stbar0Panel4.Size = New System.Drawing.Size(45, 25)
        Me.Stbar0Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Stbar0Panel4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'Stbar0Panel5
        '
        Me.Stbar0Panel5.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel5.Name = "Stbar0Panel5"
        Me.Stbar0Panel5.Size = New System.Drawing.Size(4, 25)
        Me.Stbar0Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stbar0Panel6
        '
        Me.Stbar0Panel6.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel6.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel6.Name = "Stbar0Panel6"
        Me.Stbar0Panel6.Size = New System.Drawing.Size(4, 25)
        Me.Stbar0Panel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stbar0Panel7
        '
        Me.Stbar0Panel7.BackColor = System.Drawing.Color.White
        Me.Stbar0Panel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Stbar0Panel7.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Stbar0Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Stbar0Panel7.Name = "Stbar0Panel7"
        Me.Stbar0Panel7.Size = New System.Drawing.Size(4, 25)
        Me.Stbar0Panel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MainLst1001
        '
        Me.MainLst1001.ImageStream = CType(resources.GetObject("MainLst1001.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.MainLst.SetIndex(Me.MainLst1001, CType(1001, Short))
        Me.MainLst1001.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MainLst1001.Images.SetKeyName(0, "")
        Me.MainLst1001.Images.SetKeyName(1, "")
        Me.MainLst1001.Images.SetKeyName(2, "")
        Me.MainLst1001.Images.SetKeyName(3, "")
        Me.MainLst1001.Images.SetKeyName(4, "")
        Me.MainLst1001.Images.SetKeyName(5, "")
        Me.MainLst1001.Images.SetKeyName(6, "")
        Me.MainLst1001.Images.SetKeyName(7, "")
        Me.MainLst1001.Images.SetKeyName(8, "")
        Me.MainLst1001.Images.SetKeyName(9, "")
        Me.MainLst1001.Images.SetKeyName(10, "")
        Me.MainLst1001.Images.SetKeyName(11, "")
        Me.MainLst1001.Images.SetKeyName(12, "")
        Me.MainLst1001.Images.SetKeyName(13, "")
        Me.MainLst1001.Images.SetKeyName(14, "")
        Me.MainLst1001.Images.SetKeyName(15, "")
        Me.MainLst1001.Images.SetKeyName(16, "")
        Me.MainLst1001.Images.SetKeyName(17, "")
        Me.MainLst1001.Images.SetKeyName(18, "")
        '
        'MainTools
        '
        Me.MainTools.ImageList = Me.MainLst1001
        Me.MainToolsArray.SetIndex(Me.MainTools, CType(1000, Short))
        Me.MainTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11, Me.Button12, Me.Button13, Me.Button14, Me.Button15, Me.Button16, Me.Button17, Me.Button18})
        Me.MainTools.Location = New System.Drawing.Point(211, 0)
        Me.MainTools.Name = "MainTools"
        Me.MainTools.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainTools.Size = New System.Drawing.Size(945, 55)
        Me.MainTools.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 52)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Διαχείριση Εταιρειών"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 52)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Μαζικός Υπολογισμός Μισθοδοσίας"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 52)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Μισθοδοσία Περιόδου"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(52, 52)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Διαχείριση Εργαζομένων"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 52)
        Me.Button5.Text = "ToolStripButton5"
        Me.Button5.ToolTipText = "Διαχείριση Συμβάσεων"
        '
        'Button6
        '
        Me.Button6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(52, 52)
        Me.Button6.Text = "ToolStripButton6"
        Me.Button6.ToolTipText = "Κωδικός Ασφαλείας"
        '
        'Button7
        '
        Me.Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(52, 52)
        Me.Button7.Text = "ToolStripButton7"
        Me.Button7.ToolTipText = "Κινήσεις Οικοδομικών Έργων"
        '
        'Button8
        '
        Me.Button8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(52, 52)
        Me.Button8.Text = "ToolStripButton8"
        Me.Button8.ToolTipText = "Τμήματα Εταιρείας"
        '
        'Button9
        '
        Me.Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(52, 52)
        Me.Button9.Text = "ToolStripButton9"
        Me.Button9.ToolTipText = "Επιλεγμένη Εταιρεία"
        '
        'Button10
        '
        Me.Button10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(52, 52)
        Me.Button10.Text = "ToolStripButton10"
        Me.Button10.ToolTipText = "Live Support"
        '
        'Button11
        '
        Me.Button11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(52, 52)
        Me.Button11.Text = "ToolStripButton11"
        Me.Button11.ToolTipText = "Live Update"
        '
        'Button12
        '
        Me.Button12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(52, 52)
        Me.Button12.Text = "ToolStripButton12"
        Me.Button12.ToolTipText = "Αλλαγή Ημερομηνίας"
        '
        'Button13
        '
        Me.Button13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(52, 52)
        Me.Button13.Text = "ToolStripButton13"
        Me.Button13.ToolTipText = "Χρήσιμα Links"
        '
        'Button14
        '
        Me.Button14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(52, 52)
        Me.Button14.Text = "ToolStripButton14"
        Me.Button14.ToolTipText = "Αλλαγή Κωδικού"
        '
        'Button15
        '
        Me.Button15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(52, 52)
        Me.Button15.Text = "ToolStripButton15"
        Me.Button15.ToolTipText = "BackUp στην Zentrova"
        '
        'Button16
        '
        Me.Button16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(52, 52)
        Me.Button16.Text = "ToolStripButton17"
        Me.Button16.ToolTipText = "Ημερολόγιο Υποχρεώσεων"
        '
        'Button17
        '
        Me.Button17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(52, 52)
        Me.Button17.Text = "ToolStripButton18"
        Me.Button17.ToolTipText = "Internet Login"
        '
        'Button18
        '
        Me.Button18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(52, 52)
        Me.Button18.Text = "ToolStripButton19"
        Me.Button18.ToolTipText = "Έξοδος"
        '
        'StTmr
        '
        Me.StTmr.Interval = 5000
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Mn23286
        '
        Me.Mn23286.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mn23287, Me.Mn23288})
        Me.Mn23286.Name = "Mn23286"
        Me.Mn23286.Size = New System.Drawing.Size(398, 26)
        Me.Mn23286.Text = "Κάρτα Εργασίας"
        '
        'Mn23287
        '
        Me.Mn23.SetIndex(Me.Mn23287, CType(287, Short))
        Me.Mn23287.Name = "Mn23287"
        Me.Mn23287.Size = New System.Drawing.Size(405, 26)
        Me.Mn23287.Text = "Μαζική Μεταβολή Στοιχείων Εργ/κής Κατ/σης"
        '
        'Mn23288
        '
        Me.Mn23.SetIndex(Me.Mn23288, CType(288, Short))
        Me.Mn23288.Name = "Mn23288"
        Me.Mn23288.Size = New System.Drawing.Size(405, 26)
        Me.Mn23288.Text = "Μαζική Οργάνωση Χρόνου Εργασίας"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1156, 525)
        Me.Controls.Add(Me.Stbar)
        Me.Controls.Add(Me.MainTools)
        Me.Controls.Add(Me.MainMnu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMnu
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Zentrova SA | Μισθοδοσία"
        Me.MainMnu.ResumeLayout(False)
        Me.MainMnu.PerformLayout()
        Me.Stbar.ResumeLayout(False)
        Me.Stbar.PerformLayout()
        Me.MainTools.ResumeLayout(False)
        Me.MainTools.PerformLayout()
        CType(Me.IntTmr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainMnuArray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainToolsArray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn222, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn223, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn224, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn225, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn230, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn231, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn232, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn233, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mn72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mnu71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mnu81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StbarArray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
