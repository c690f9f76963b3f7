Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormPR))
        Me.c1Ribbon1 = New C1.Win.C1Ribbon.C1Ribbon()
        Me.appMenu = New C1.Win.C1Ribbon.RibbonApplicationMenu()
        Me.configToolBar = New C1.Win.C1Ribbon.RibbonConfigToolBar()
        Me.helpConfigButton = New C1.Win.C1Ribbon.RibbonButton()
        Me.qat = New C1.Win.C1Ribbon.RibbonQat()
        Me.PRRibbonTab = New C1.Win.C1Ribbon.RibbonTab()
        Me.windowGroup = New C1.Win.C1Ribbon.RibbonGroup()
        Me.ActGTN = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActATF = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActNTG = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton271 = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActListEntries = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActPrintCheck = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton314 = New C1.Win.C1Ribbon.RibbonButton()
        Me.ribbonSeparator8 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ActPR_TaxDeposit = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator6 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ActPR_DirectDeposit = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton297 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton298 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton299 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton302 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton300 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton301 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator9 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMenu4 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton60 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton312 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton313 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton66 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator15 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMenu7 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton250 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton56 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton57 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton58 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton63 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton310 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton311 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton251 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton65 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton61 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton315 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton237 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton324 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton62 = New C1.Win.C1Ribbon.RibbonButton()
        Me.switchWindowsMenu = New C1.Win.C1Ribbon.RibbonMenu()
        Me.switchWindowsToggleGroup = New C1.Win.C1Ribbon.RibbonToggleGroup()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab1 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup1 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton48 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton51 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator12 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton4 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator13 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton5 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton46 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton47 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab2 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup2 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonMenu3 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton32 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton33 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton34 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton35 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton11 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton36 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton37 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton38 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton39 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton40 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton41 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton42 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton43 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton44 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton45 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton10 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton30 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton31 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton29 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator11 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.ActPR_Journal = New C1.Win.C1Ribbon.RibbonButton()
        Me.ActPR_Register = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator16 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton320 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab4 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup6 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonNumericBox5 = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonNumericBox6 = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonSeparator4 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton16 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton15 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton231 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton17 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton13 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator7 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton19 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton24 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton21 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton25 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator10 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMenu2 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton305 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton306 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton304 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton303 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator14 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonMenu1 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton20 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton232 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton49 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton14 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton238 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton326 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton23 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonTab3 = New C1.Win.C1Ribbon.RibbonTab()
        Me.RibbonGroup4 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonNumericBox1 = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonNumericBox2 = New C1.Win.C1Ribbon.RibbonNumericBox()
        Me.RibbonSeparator3 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.StateComboBox = New C1.Win.C1Ribbon.RibbonComboBox()
        Me.RibbonSeparator5 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton90 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton307 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup3 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton6 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton8 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton7 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonSeparator2 = New C1.Win.C1Ribbon.RibbonSeparator()
        Me.RibbonButton27 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton12 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton28 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton9 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup5 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton22 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton309 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup7 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton235 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton234 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton233 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup8 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton53 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton54 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton55 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton64 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton52 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton88 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup9 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton67 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton68 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton69 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton70 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton236 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton71 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup10 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton75 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton74 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton72 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton73 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup11 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton78 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton79 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton80 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton81 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton82 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup12 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton83 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton84 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup13 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton85 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton50 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton86 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton87 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup14 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton226 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton322 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton89 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup15 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton242 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton243 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton92 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton91 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup16 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton93 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton94 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton95 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton96 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup17 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton97 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton244 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton98 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton99 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup18 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton100 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton245 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup19 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton101 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton102 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton103 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton104 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton246 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton247 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton239 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup20 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton105 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton106 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton107 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton230 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton109 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton252 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton110 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup21 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton111 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton112 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton113 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton114 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton248 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton249 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton115 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup22 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton116 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton118 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton117 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton253 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton254 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup23 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton119 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton255 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton122 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton121 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton120 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup24 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton123 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton124 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton125 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton139 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup25 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton259 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton129 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton127 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton260 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton126 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton128 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup26 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton130 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton131 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton132 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton133 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton134 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup27 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton256 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton257 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton258 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton108 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton135 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton136 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup28 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton284 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton285 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton141 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton137 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton296 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton140 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup29 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton286 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton287 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton325 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton142 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton143 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton144 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton145 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup30 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton288 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton289 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton149 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton146 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton148 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton147 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton138 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup31 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton150 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton151 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup32 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton152 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton154 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton153 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup33 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton156 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton158 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton157 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton323 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup34 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton269 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton270 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton160 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup35 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton267 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton268 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton161 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton162 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton163 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton164 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup36 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton166 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton165 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton214 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup37 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton167 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton168 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton169 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup38 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton272 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton273 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton171 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton170 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup39 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton172 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton173 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup40 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton174 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton175 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton176 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton177 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton178 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton179 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup41 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton290 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton291 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton209 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton208 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton308 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton200 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton201 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton202 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton203 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton204 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton205 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton206 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton207 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton321 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup42 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton274 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton275 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton199 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton198 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton197 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup43 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton190 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton191 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton192 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton193 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton194 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonMenu5 = New C1.Win.C1Ribbon.RibbonMenu()
        Me.RibbonButton316 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton317 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton318 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton319 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton292 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton293 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton195 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton196 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup44 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton294 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton295 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton189 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton187 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton188 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup45 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonGroup46 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton276 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton277 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton186 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton155 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup47 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton282 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton283 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton183 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton184 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton185 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton26 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup48 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton182 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton241 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton159 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup49 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton180 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton181 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup50 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton76 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton77 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton229 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup51 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton278 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton279 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton225 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton227 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton228 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup52 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton280 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton281 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton220 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton221 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton222 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton224 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton223 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton18 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup53 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton240 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton219 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup54 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton216 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton217 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton261 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton262 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton218 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup55 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton265 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton266 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton213 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton215 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup56 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton263 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton264 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton211 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton212 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonGroup57 = New C1.Win.C1Ribbon.RibbonGroup()
        Me.RibbonButton210 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton59 = New C1.Win.C1Ribbon.RibbonButton()
        Me.c1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonLabel3 = New C1.Win.C1Ribbon.RibbonLabel()
        CType(Me.c1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c1Ribbon1
        '
        Me.c1Ribbon1.AllowMinimize = False
        Me.c1Ribbon1.ApplicationMenuHolder = Me.appMenu
        Me.c1Ribbon1.ConfigToolBarHolder = Me.configToolBar
        Me.c1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.c1Ribbon1.Margin = New System.Windows.Forms.Padding(4)
        Me.c1Ribbon1.MinimumWidth = 250
        Me.c1Ribbon1.Name = ""
        Me.c1Ribbon1.QatHolder = Me.qat
        Me.c1Ribbon1.Size = New System.Drawing.Size(1537, 152)
        Me.c1Ribbon1.Tabs.Add(Me.PRRibbonTab)
        Me.c1Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.c1Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.c1Ribbon1.Tabs.Add(Me.RibbonTab4)
        Me.c1Ribbon1.Tabs.Add(Me.RibbonTab3)
        '
        'appMenu
        '
        Me.appMenu.DropDownWidth = 394
        Me.appMenu.LargeImage = My.Resources.Resources.AmeNew
        Me.appMenu.Name = ""
        Me.appMenu.ToolTip = ""
        '
        'configToolBar
        '
        Me.configToolBar.Items.Add(Me.helpConfigButton)
        Me.configToolBar.Name = ""
        '
        'helpConfigButton
        '
        Me.helpConfigButton.Name = ""
        Me.helpConfigButton.SmallImage = CType(resources.GetObject(""), System.Drawing.Image)
        Me.helpConfigButton.ToolTip = ""
        '
        'qat
        '
        Me.qat.Enabled = False
        Me.qat.Name = ""
        Me.qat.ToolTip = ""
        Me.qat.Visible = False
        '
        'PRRibbonTab
        '
        Me.PRRibbonTab.Groups.Add(Me.windowGroup)
        Me.PRRibbonTab.Name = ""
        Me.PRRibbonTab.Text = ""
        '
        'windowGroup
        '
        Me.windowGroup.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.windowGroup.Items.Add(Me.ActGTN)
        Me.windowGroup.Items.Add(Me.ActATF)
        Me.windowGroup.Items.Add(Me.ActNTG)
        Me.windowGroup.Items.Add(Me.RibbonButton271)
        Me.windowGroup.Items.Add(Me.ActListEntries)
        Me.windowGroup.Items.Add(Me.ActPrintCheck)
        Me.windowGroup.Items.Add(Me.RibbonButton314)
        Me.windowGroup.Items.Add(Me.ribbonSeparator8)
        Me.windowGroup.Items.Add(Me.ActPR_TaxDeposit)
        Me.windowGroup.Items.Add(Me.RibbonSeparator6)
        Me.windowGroup.Items.Add(Me.ActPR_DirectDeposit)
        Me.windowGroup.Items.Add(Me.RibbonSeparator9)
        Me.windowGroup.Items.Add(Me.RibbonMenu4)
        Me.windowGroup.Items.Add(Me.RibbonSeparator15)
        Me.windowGroup.Items.Add(Me.RibbonMenu7)
        Me.windowGroup.Items.Add(Me.switchWindowsMenu)
        Me.windowGroup.Items.Add(Me.RibbonButton1)
        Me.windowGroup.Name = ""
        Me.windowGroup.Text = ""
        '
        'ActGTN
        '
        Me.ActGTN.LargeImage = My.Resources.Resources.Calculator_Progress_Green
        Me.ActGTN.Name = ""
        Me.ActGTN.Text = ""
        '
        'ActATF
        '
        Me.ActATF.LargeImage = My.Resources.Resources.Check_Add
        Me.ActATF.Name = ""
        Me.ActATF.Text = ""
        '
        'ActNTG
        '
        Me.ActNTG.LargeImage = My.Resources.Resources.Calculator_Progress_Orange
        Me.ActNTG.Name = ""
        Me.ActNTG.Text = ""
        '
        'RibbonButton271
        '
        Me.RibbonButton271.LargeImage = CType(resources.GetObject(""), System.Drawing.Image)
        Me.RibbonButton271.Name = ""
        Me.RibbonButton271.Text = ""
        Me.RibbonButton271.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'ActListEntries
        '
        Me.ActListEntries.LargeImage = My.Resources.Resources.Accounting_Add
        Me.ActListEntries.Name = ""
        Me.ActListEntries.Text = ""
        Me.ActListEntries.ToolTip = ""
        '
        'ActPrintCheck
        '
        Me.ActPrintCheck.LargeImage = My.Resources.Resources.Check_Book
        Me.ActPrintCheck.Name = ""
        Me.ActPrintCheck.Text = ""
        '
        'RibbonButton314
        '
        Me.RibbonButton314.Enabled = False
        Me.RibbonButton314.LargeImage = My.Resources.Resources.Check_Move_Up
        Me.RibbonButton314.Name = ""
        Me.RibbonButton314.Text = ""
        Me.RibbonButton314.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton314.Visible = False
        '
        'ribbonSeparator8
        '
        Me.ribbonSeparator8.Name = ""
        '
        'ActPR_TaxDeposit
        '
        Me.ActPR_TaxDeposit.LargeImage = My.Resources.Resources.Payment_Modes
        Me.ActPR_TaxDeposit.Name = ""
        Me.ActPR_TaxDeposit.Text = ""
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.Name = ""
        '
        'ActPR_DirectDeposit
        '
        Me.ActPR_DirectDeposit.Items.Add(Me.RibbonButton297)
        Me.ActPR_DirectDeposit.Items.Add(Me.RibbonButton298)
        Me.ActPR_DirectDeposit.Items.Add(Me.RibbonButton299)
        Me.ActPR_DirectDeposit.Items.Add(Me.RibbonButton302)
        Me.ActPR_DirectDeposit.Items.Add(Me.RibbonButton300)
        Me.ActPR_DirectDeposit.Items.Add(Me.RibbonButton301)
        Me.ActPR_DirectDeposit.LargeImage = My.Resources.Resources.Financer
        Me.ActPR_DirectDeposit.Name = ""
        Me.ActPR_DirectDeposit.Text = ""
        '
        'RibbonButton297
        '
        Me.RibbonButton297.Name = ""
        Me.RibbonButton297.Text = ""
        '
        'RibbonButton298
        '
        Me.RibbonButton298.Enabled = False
        Me.RibbonButton298.Name = ""
        Me.RibbonButton298.Text = ""
        Me.RibbonButton298.Visible = False
        '
        'RibbonButton299
        '
        Me.RibbonButton299.Name = ""
        Me.RibbonButton299.Text = ""
        '
        'RibbonButton302
        '
        Me.RibbonButton302.Name = ""
        Me.RibbonButton302.Text = ""
        '
        'RibbonButton300
        '
        Me.RibbonButton300.Name = ""
        Me.RibbonButton300.Text = ""
        '
        'RibbonButton301
        '
        Me.RibbonButton301.Name = ""
        Me.RibbonButton301.Text = ""
        '
        'RibbonSeparator9
        '
        Me.RibbonSeparator9.Name = ""
        '
        'RibbonMenu4
        '
        Me.RibbonMenu4.Items.Add(Me.RibbonButton60)
        Me.RibbonMenu4.Items.Add(Me.RibbonButton312)
        Me.RibbonMenu4.Items.Add(Me.RibbonButton313)
        Me.RibbonMenu4.Items.Add(Me.RibbonButton66)
        Me.RibbonMenu4.LargeImage = My.Resources.Resources.Timer_Information
        Me.RibbonMenu4.Name = ""
        Me.RibbonMenu4.Text = ""
        '
        'RibbonButton60
        '
        Me.RibbonButton60.Name = ""
        Me.RibbonButton60.Text = ""
        '
        'RibbonButton312
        '
        Me.RibbonButton312.Name = ""
        Me.RibbonButton312.Text = ""
        '
        'RibbonButton313
        '
        Me.RibbonButton313.Name = ""
        Me.RibbonButton313.Text = ""
        '
        'RibbonButton66
        '
        Me.RibbonButton66.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton66.Name = ""
        Me.RibbonButton66.Text = ""
        '
        'RibbonSeparator15
        '
        Me.RibbonSeparator15.Name = ""
        '
        'RibbonMenu7
        '
        Me.RibbonMenu7.Items.Add(Me.RibbonButton250)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton56)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton57)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton58)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton63)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton310)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton311)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton251)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton65)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton61)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton315)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton237)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton324)
        Me.RibbonMenu7.Items.Add(Me.RibbonButton62)
        Me.RibbonMenu7.LargeImage = My.Resources.Resources.Portfolio_Settings
        Me.RibbonMenu7.Name = ""
        Me.RibbonMenu7.Text = ""
        '
        'RibbonButton250
        '
        Me.RibbonButton250.Name = ""
        Me.RibbonButton250.Text = ""
        '
        'RibbonButton56
        '
        Me.RibbonButton56.Name = ""
        Me.RibbonButton56.Text = ""
        '
        'RibbonButton57
        '
        Me.RibbonButton57.Name = ""
        Me.RibbonButton57.Text = ""
        '
        'RibbonButton58
        '
        Me.RibbonButton58.Name = ""
        Me.RibbonButton58.Text = ""
        '
        'RibbonButton63
        '
        Me.RibbonButton63.Name = ""
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

    Friend WithEvents c1Ribbon1 As C1.Win.C1Ribbon.C1Ribbon
    Friend WithEvents appMenu As C1.Win.C1Ribbon.RibbonApplicationMenu
    Friend WithEvents configToolBar As C1.Win.C1Ribbon.RibbonConfigToolBar
    Friend WithEvents helpConfigButton As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents qat As C1.Win.C1Ribbon.RibbonQat
    Friend WithEvents PRRibbonTab As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents windowGroup As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents ActGTN As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents ActATF As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents ActNTG As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton271 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents ActListEntries As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents ActPrintCheck As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton314 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents ribbonSeparator8 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents ActPR_TaxDeposit As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator6 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents ActPR_DirectDeposit As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton297 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton298 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton299 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton302 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton300 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton301 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator9 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonMenu4 As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton60 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton312 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton313 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton66 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator15 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonMenu7 As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton250 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton56 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton57 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton58 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton63 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton310 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton311 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton251 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton65 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton61 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton315 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton237 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton324 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton62 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents switchWindowsMenu As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents switchWindowsToggleGroup As C1.Win.C1Ribbon.RibbonToggleGroup
    Private WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonTab1 As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonGroup1 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton48 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton51 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator12 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton4 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator13 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton5 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton46 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton47 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonTab2 As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonGroup2 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonMenu3 As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton32 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton33 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton34 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton35 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton11 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton36 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton37 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton38 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton39 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton40 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton41 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton42 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton43 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton44 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton45 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton10 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton30 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton31 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton29 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator11 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents ActPR_Journal As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents ActPR_Register As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator16 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton320 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonTab4 As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonGroup6 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonNumericBox5 As C1.Win.C1Ribbon.RibbonNumericBox
    Private WithEvents RibbonNumericBox6 As C1.Win.C1Ribbon.RibbonNumericBox
    Private WithEvents RibbonSeparator4 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton16 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton15 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton231 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton17 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton13 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator7 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton19 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton24 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton21 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton25 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator10 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonMenu2 As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton305 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton306 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton304 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton303 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator14 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonMenu1 As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton20 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton232 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton49 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton14 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton238 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton326 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton23 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonTab3 As C1.Win.C1Ribbon.RibbonTab
    Private WithEvents RibbonGroup4 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonNumericBox1 As C1.Win.C1Ribbon.RibbonNumericBox
    Private WithEvents RibbonNumericBox2 As C1.Win.C1Ribbon.RibbonNumericBox
    Private WithEvents RibbonSeparator3 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents StateComboBox As C1.Win.C1Ribbon.RibbonComboBox
    Private WithEvents RibbonSeparator5 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton90 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton307 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup3 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton6 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton8 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator1 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton7 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Private WithEvents RibbonButton27 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton12 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton28 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton9 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup5 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton22 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton309 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup7 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton235 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton234 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton233 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup8 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton53 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton54 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton55 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton64 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton52 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton88 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup9 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton67 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton68 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton69 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton70 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton236 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton71 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup10 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton75 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton74 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton72 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton73 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup11 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton78 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton79 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton80 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton81 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton82 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup12 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton83 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton84 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup13 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton85 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton50 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton86 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton87 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup14 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton226 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton322 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton89 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup15 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton242 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton243 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton92 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton91 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup16 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton93 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton94 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton95 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton96 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup17 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton97 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton244 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton98 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton99 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup18 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton100 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton245 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup19 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton101 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton102 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton103 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton104 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton246 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton247 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton239 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup20 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton105 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton106 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton107 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton230 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton109 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton252 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton110 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup21 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton111 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton112 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton113 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton114 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton248 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton249 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton115 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup22 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton116 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton118 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton117 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton253 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton254 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup23 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton119 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton255 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton122 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton121 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton120 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup24 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton123 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton124 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton125 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton139 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup25 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton259 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton129 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton127 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton260 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton126 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton128 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup26 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton130 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton131 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton132 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton133 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton134 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup27 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton256 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton257 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton258 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton108 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton135 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton136 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup28 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton284 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton285 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton141 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton137 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton296 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton140 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup29 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton286 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton287 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton325 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton142 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton143 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton144 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton145 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup30 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton288 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton289 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton149 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton146 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton148 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton147 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton138 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup31 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton150 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton151 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup32 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton152 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton154 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton153 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup33 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton156 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton158 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton157 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton323 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup34 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton269 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton270 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton160 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup35 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton267 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton268 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton161 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton162 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton163 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton164 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup36 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton166 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton165 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton214 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup37 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton167 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton168 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton169 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup38 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton272 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton273 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton171 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton170 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup39 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton172 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton173 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup40 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton174 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton175 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton176 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton177 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton178 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton179 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup41 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton290 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton291 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton209 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton208 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton308 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton200 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton201 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton202 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton203 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton204 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton205 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton206 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton207 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton321 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup42 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton274 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton275 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton199 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton198 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton197 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup43 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton190 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton191 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton192 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton193 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton194 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonMenu5 As C1.Win.C1Ribbon.RibbonMenu
    Private WithEvents RibbonButton316 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton317 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton318 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton319 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton292 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton293 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton195 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton196 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup44 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton294 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton295 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton189 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton187 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton188 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup45 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonGroup46 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton276 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton277 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton186 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton155 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup47 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton282 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton283 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton183 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton184 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton185 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton26 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup48 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton182 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton241 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton159 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup49 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton180 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton181 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup50 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton76 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton77 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton229 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup51 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton278 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton279 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton225 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton227 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton228 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup52 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton280 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton281 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton220 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton221 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton222 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton224 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton223 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton18 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup53 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton240 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton219 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup54 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton216 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton217 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton261 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton262 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton218 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup55 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton265 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton266 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton213 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton215 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup56 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton263 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton264 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton211 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton212 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonGroup57 As C1.Win.C1Ribbon.RibbonGroup
    Private WithEvents RibbonButton210 As C1.Win.C1Ribbon.RibbonButton
    Private WithEvents RibbonButton59 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents c1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonLabel3 As C1.Win.C1Ribbon.RibbonLabel
End Class
