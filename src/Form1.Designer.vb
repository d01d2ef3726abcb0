Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        rtbEditor = New RichTextBox()
        cmsEditor = New ContextMenuStrip(components)
        CopyToolStripMenuItem = New ToolStripMenuItem()
        PasteToolStripMenuItem = New ToolStripMenuItem()
        PasteTextOnlyToolStripMenuItem = New ToolStripMenuItem()
        CutToolStripMenuItem = New ToolStripMenuItem()
        SelectAllToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator5 = New ToolStripSeparator()
        miSetSelectedTextColor = New ToolStripMenuItem()
        miSetSelectedBackColor = New ToolStripMenuItem()
        miSetOverallTextColor = New ToolStripMenuItem()
        miSetOverallBackColor = New ToolStripMenuItem()
        SetSelectedAlignToolStripMenuItem = New ToolStripMenuItem()
        LeftToolStripMenuItem = New ToolStripMenuItem()
        CenterToolStripMenuItem = New ToolStripMenuItem()
        RightToolStripMenuItem = New ToolStripMenuItem()
        StyleTextToolStripMenuItem = New ToolStripMenuItem()
        BoldToolStripMenuItem = New ToolStripMenuItem()
        MonoToolStripMenuItem = New ToolStripMenuItem()
        ItalicToolStripMenuItem = New ToolStripMenuItem()
        UnderlineToolStripMenuItem = New ToolStripMenuItem()
        UPPERCASEToolStripMenuItem = New ToolStripMenuItem()
        LowercaseToolStripMenuItem = New ToolStripMenuItem()
        TOOGLECASEToolStripMenuItem = New ToolStripMenuItem()
        CapitalizeEachWordToolStripMenuItem = New ToolStripMenuItem()
        SentenceCaseToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator1 = New ToolStripSeparator()
        miAddComment = New ToolStripMenuItem()
        ToolStripSeparator2 = New ToolStripSeparator()
        miAddTabSpace = New ToolStripMenuItem()
        miAddTableCellSpace = New ToolStripMenuItem()
        ToolStripSeparator3 = New ToolStripSeparator()
        miPasteImage = New ToolStripMenuItem()
        miAddImage = New ToolStripMenuItem()
        WarpTextToolStripMenuItem = New ToolStripMenuItem()
        InLineWithTextToolStripMenuItem = New ToolStripMenuItem()
        SquareToolStripMenuItem = New ToolStripMenuItem()
        TightToolStripMenuItem = New ToolStripMenuItem()
        ThroughtToolStripMenuItem = New ToolStripMenuItem()
        TopAndBottomToolStripMenuItem = New ToolStripMenuItem()
        BehindTextToolStripMenuItem = New ToolStripMenuItem()
        InFrontOfTextToolStripMenuItem = New ToolStripMenuItem()
        ToolStripSeparator4 = New ToolStripSeparator()
        miSaveProject = New ToolStripMenuItem()
        miLoadProject = New ToolStripMenuItem()
        miChangeSelectedFont = New ToolStripMenuItem()
        ToolStripSeparator6 = New ToolStripSeparator()
        SearchKeywordToolStripMenuItem = New ToolStripMenuItem()
        ExactMatchToolStripMenuItem = New ToolStripMenuItem()
        ContainsToolStripMenuItem = New ToolStripMenuItem()
        SearchAllSosmedToolStripMenuItem = New ToolStripMenuItem()
        SearchInUrlToolStripMenuItem = New ToolStripMenuItem()
        SearchInTitleToolStripMenuItem = New ToolStripMenuItem()
        SearchInAllDocToolStripMenuItem = New ToolStripMenuItem()
        SearchInMapsToolStripMenuItem = New ToolStripMenuItem()
        GoogleToolStripMenuItem = New ToolStripMenuItem()
        BingToolStripMenuItem = New ToolStripMenuItem()
        AppleToolStripMenuItem = New ToolStripMenuItem()
        YandexToolStripMenuItem = New ToolStripMenuItem()
        ArcgisToolStripMenuItem = New ToolStripMenuItem()
        EarthEngineToolStripMenuItem = New ToolStripMenuItem()
        SentinelToolStripMenuItem = New ToolStripMenuItem()
        ToolforgeToolStripMenuItem = New ToolStripMenuItem()
        FlickrToolStripMenuItem = New ToolStripMenuItem()
        PastvuToolStripMenuItem = New ToolStripMenuItem()
        ZoomEarthToolStripMenuItem = New ToolStripMenuItem()
        PeakFinderToolStripMenuItem = New ToolStripMenuItem()
        WikiMapiaToolStripMenuItem = New ToolStripMenuItem()
        CopernixToolStripMenuItem = New ToolStripMenuItem()
        Strava4ToolStripMenuItem = New ToolStripMenuItem()
        OpenStreetToolStripMenuItem = New ToolStripMenuItem()
        OneMillionToolStripMenuItem = New ToolStripMenuItem()
        CitiesToolStripMenuItem = New ToolStripMenuItem()
        KartaViewToolStripMenuItem = New ToolStripMenuItem()
        MapIllaryToolStripMenuItem = New ToolStripMenuItem()
        LookupToolStripMenuItem = New ToolStripMenuItem()
        DomainToolStripMenuItem = New ToolStripMenuItem()
        LinkToolStripMenuItem = New ToolStripMenuItem()
        StatusToolStripMenuItem = New ToolStripMenuItem()
        AbuseToolStripMenuItem = New ToolStripMenuItem()
        EventToolStripMenuItem = New ToolStripMenuItem()
        SecureDNSToolStripMenuItem = New ToolStripMenuItem()
        NameServerToolStripMenuItem = New ToolStripMenuItem()
        RDAPToolStripMenuItem = New ToolStripMenuItem()
        NoticesToolStripMenuItem = New ToolStripMenuItem()
        IPAddressToolStripMenuItem = New ToolStripMenuItem()
        IMEIToolStripMenuItem = New ToolStripMenuItem()
        IMSIToolStripMenuItem = New ToolStripMenuItem()
        RegistrationToolStripMenuItem = New ToolStripMenuItem()
        PhoneToolStripMenuItem = New ToolStripMenuItem()
        EmailToolStripMenuItem = New ToolStripMenuItem()
        UsernameToolStripMenuItem = New ToolStripMenuItem()
        MACAddressToolStripMenuItem = New ToolStripMenuItem()
        CombToolStripMenuItem = New ToolStripMenuItem()
        msMain = New MenuStrip()
        fileToolStripMenuItem = New ToolStripMenuItem()
        NewToolStripMenuItem = New ToolStripMenuItem()
        msSaveProject = New ToolStripMenuItem()
        msLoadProject = New ToolStripMenuItem()
        msExit = New ToolStripMenuItem()
        editToolStripMenuItem = New ToolStripMenuItem()
        msChangeSelectedFont = New ToolStripMenuItem()
        msPasteImage = New ToolStripMenuItem()
        msAddImage = New ToolStripMenuItem()
        SyntaxColorFormatToolStripMenuItem = New ToolStripMenuItem()
        FindToolStripMenuItem = New ToolStripMenuItem()
        FindReplaceToolStripMenuItem = New ToolStripMenuItem()
        WordWrapToolStripMenuItem = New ToolStripMenuItem()
        AutoSelectionWordToolStripMenuItem = New ToolStripMenuItem()
        TemplateThemeToolStripMenuItem = New ToolStripMenuItem()
        DarkToolStripMenuItem = New ToolStripMenuItem()
        LightToolStripMenuItem = New ToolStripMenuItem()
        SolarizedDarkToolStripMenuItem = New ToolStripMenuItem()
        SolarizedLightToolStripMenuItem = New ToolStripMenuItem()
        MonokaiToolStripMenuItem = New ToolStripMenuItem()
        DraculaToolStripMenuItem = New ToolStripMenuItem()
        TwilightToolStripMenuItem = New ToolStripMenuItem()
        OceanToolStripMenuItem = New ToolStripMenuItem()
        ForestToolStripMenuItem = New ToolStripMenuItem()
        HighContrastToolStripMenuItem = New ToolStripMenuItem()
        PastelToolStripMenuItem = New ToolStripMenuItem()
        NeonToolStripMenuItem = New ToolStripMenuItem()
        PDFSizeToolStripMenuItem = New ToolStripMenuItem()
        PaperToolStripMenuItem = New ToolStripMenuItem()
        CustomToolStripMenuItem = New ToolStripMenuItem()
        UpdateContextMenuToolStripMenuItem = New ToolStripMenuItem()
        LoadLocalContextMenuToolStripMenuItem = New ToolStripMenuItem()
        LoadLocalTabToolStripMenuItem = New ToolStripMenuItem()
        PreviewPDFToolStripMenuItem = New ToolStripMenuItem()
        NewWindowToolStripMenuItem = New ToolStripMenuItem()
        aboutToolStripMenuItem = New ToolStripMenuItem()
        msAbout = New ToolStripMenuItem()
        ChangeLogToolStripMenuItem = New ToolStripMenuItem()
        CheckUpdateToolStripMenuItem = New ToolStripMenuItem()
        OfficialWebsiteToolStripMenuItem = New ToolStripMenuItem()
        OfficialTelegramToolStripMenuItem = New ToolStripMenuItem()
        ActivateLicenseToolStripMenuItem = New ToolStripMenuItem()
        StatusStrip1 = New StatusStrip()
        ToolStripStatusLabel1 = New ToolStripStatusLabel()
        ToolStripStatusLabel2 = New ToolStripStatusLabel()
        ToolStripStatusLabel3 = New ToolStripStatusLabel()
        ToolStripStatusLabel4 = New ToolStripStatusLabel()
        ToolStripStatusLabel5 = New ToolStripStatusLabel()
        ToolStripStatusLabel6 = New ToolStripStatusLabel()
        ToolStripStatusLabel7 = New ToolStripStatusLabel()
        ToolStripStatusLabel8 = New ToolStripStatusLabel()
        ToolStripProgressBar1 = New ToolStripProgressBar()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        TabPage2 = New TabPage()
        TabPage3 = New TabPage()
        TabPage4 = New TabPage()
        TabPage5 = New TabPage()
        cmsEditor.SuspendLayout()
        msMain.SuspendLayout()
        StatusStrip1.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        SuspendLayout()
        ' 
        ' rtbEditor
        ' 
        rtbEditor.AcceptsTab = True
        rtbEditor.BackColor = Color.FromArgb(CByte(30), CByte(30), CByte(30))
        rtbEditor.BorderStyle = BorderStyle.FixedSingle
        rtbEditor.ContextMenuStrip = cmsEditor
        rtbEditor.DetectUrls = False
        rtbEditor.Dock = DockStyle.Fill
        rtbEditor.Font = New System.Drawing.Font("Consolas", 15.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        rtbEditor.ForeColor = Color.White
        rtbEditor.Location = New Point(3, 3)
        rtbEditor.Name = "rtbEditor"
        rtbEditor.ScrollBars = RichTextBoxScrollBars.ForcedBoth
        rtbEditor.Size = New Size(1315, 594)
        rtbEditor.TabIndex = 2
        rtbEditor.Text = resources.GetString("rtbEditor.Text")
        ' 
        ' cmsEditor
        ' 
        cmsEditor.BackColor = Color.FromArgb(CByte(45), CByte(45), CByte(48))
        cmsEditor.ForeColor = Color.White
        cmsEditor.Items.AddRange(New ToolStripItem() {CopyToolStripMenuItem, PasteToolStripMenuItem, CutToolStripMenuItem, SelectAllToolStripMenuItem, ToolStripSeparator5, miSetSelectedTextColor, miSetSelectedBackColor, miSetOverallTextColor, miSetOverallBackColor, SetSelectedAlignToolStripMenuItem, StyleTextToolStripMenuItem, ToolStripSeparator1, miAddComment, ToolStripSeparator2, miAddTabSpace, miAddTableCellSpace, ToolStripSeparator3, miPasteImage, miAddImage, WarpTextToolStripMenuItem, ToolStripSeparator4, miSaveProject, miLoadProject, miChangeSelectedFont, ToolStripSeparator6, SearchKeywordToolStripMenuItem, LookupToolStripMenuItem})
        cmsEditor.Name = "cmsEditor"
        cmsEditor.RenderMode = ToolStripRenderMode.System
        cmsEditor.Size = New Size(237, 502)
        ' 
        ' CopyToolStripMenuItem
        ' 
        CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        CopyToolStripMenuItem.Size = New Size(236, 22)
        CopyToolStripMenuItem.Text = "Copy"
        ' 
        ' PasteToolStripMenuItem
        ' 
        PasteToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {PasteTextOnlyToolStripMenuItem})
        PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        PasteToolStripMenuItem.Size = New Size(236, 22)
        PasteToolStripMenuItem.Text = "Paste"
        ' 
        ' PasteTextOnlyToolStripMenuItem
        ' 
        PasteTextOnlyToolStripMenuItem.Name = "PasteTextOnlyToolStripMenuItem"
        PasteTextOnlyToolStripMenuItem.Size = New Size(150, 22)
        PasteTextOnlyToolStripMenuItem.Text = "Paste text only"
        ' 
        ' CutToolStripMenuItem
        ' 
        CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        CutToolStripMenuItem.Size = New Size(236, 22)
        CutToolStripMenuItem.Text = "Cut"
        ' 
        ' SelectAllToolStripMenuItem
        ' 
        SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        SelectAllToolStripMenuItem.Size = New Size(236, 22)
        SelectAllToolStripMenuItem.Text = "Select All"
        ' 
        ' ToolStripSeparator5
        ' 
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New Size(233, 6)
        ' 
        ' miSetSelectedTextColor
        ' 
        miSetSelectedTextColor.Name = "miSetSelectedTextColor"
        miSetSelectedTextColor.Size = New Size(236, 22)
        miSetSelectedTextColor.Text = "Set Selected Text Color"
        ' 
        ' miSetSelectedBackColor
        ' 
        miSetSelectedBackColor.Name = "miSetSelectedBackColor"
        miSetSelectedBackColor.Size = New Size(236, 22)
        miSetSelectedBackColor.Text = "Set Selected Background Color"
        ' 
        ' miSetOverallTextColor
        ' 
        miSetOverallTextColor.Name = "miSetOverallTextColor"
        miSetOverallTextColor.Size = New Size(236, 22)
        miSetOverallTextColor.Text = "Set Overall Text Color"
        ' 
        ' miSetOverallBackColor
        ' 
        miSetOverallBackColor.Name = "miSetOverallBackColor"
        miSetOverallBackColor.Size = New Size(236, 22)
        miSetOverallBackColor.Text = "Set Overall Background Color"
        ' 
        ' SetSelectedAlignToolStripMenuItem
        ' 
        SetSelectedAlignToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {LeftToolStripMenuItem, CenterToolStripMenuItem, RightToolStripMenuItem})
        SetSelectedAlignToolStripMenuItem.Name = "SetSelectedAlignToolStripMenuItem"
        SetSelectedAlignToolStripMenuItem.Size = New Size(236, 22)
        SetSelectedAlignToolStripMenuItem.Text = "Set Selected Align"
        ' 
        ' LeftToolStripMenuItem
        ' 
        LeftToolStripMenuItem.Name = "LeftToolStripMenuItem"
        LeftToolStripMenuItem.Size = New Size(109, 22)
        LeftToolStripMenuItem.Text = "Left"
        ' 
        ' CenterToolStripMenuItem
        ' 
        CenterToolStripMenuItem.Name = "CenterToolStripMenuItem"
        CenterToolStripMenuItem.Size = New Size(109, 22)
        CenterToolStripMenuItem.Text = "Center"
        ' 
        ' RightToolStripMenuItem
        ' 
        RightToolStripMenuItem.Name = "RightToolStripMenuItem"
        RightToolStripMenuItem.Size = New Size(109, 22)
        RightToolStripMenuItem.Text = "Right"
        ' 
        ' StyleTextToolStripMenuItem
        ' 
        StyleTextToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BoldToolStripMenuItem, MonoToolStripMenuItem, ItalicToolStripMenuItem, UnderlineToolStripMenuItem, UPPERCASEToolStripMenuItem, LowercaseToolStripMenuItem, TOOGLECASEToolStripMenuItem, CapitalizeEachWordToolStripMenuItem, SentenceCaseToolStripMenuItem})
        StyleTextToolStripMenuItem.Name = "StyleTextToolStripMenuItem"
        StyleTextToolStripMenuItem.Size = New Size(236, 22)
        StyleTextToolStripMenuItem.Text = "Style Text"
        ' 
        ' BoldToolStripMenuItem
        ' 
        BoldToolStripMenuItem.Name = "BoldToolStripMenuItem"
        BoldToolStripMenuItem.Size = New Size(185, 22)
        BoldToolStripMenuItem.Text = "Bold"
        ' 
        ' MonoToolStripMenuItem
        ' 
        MonoToolStripMenuItem.Name = "MonoToolStripMenuItem"
        MonoToolStripMenuItem.Size = New Size(185, 22)
        MonoToolStripMenuItem.Text = "Mono"
        ' 
        ' ItalicToolStripMenuItem
        ' 
        ItalicToolStripMenuItem.Name = "ItalicToolStripMenuItem"
        ItalicToolStripMenuItem.Size = New Size(185, 22)
        ItalicToolStripMenuItem.Text = "Italic"
        ' 
        ' UnderlineToolStripMenuItem
        ' 
        UnderlineToolStripMenuItem.Name = "UnderlineToolStripMenuItem"
        UnderlineToolStripMenuItem.Size = New Size(185, 22)
        UnderlineToolStripMenuItem.Text = "Underline"
        ' 
        ' UPPERCASEToolStripMenuItem
        ' 
        UPPERCASEToolStripMenuItem.Name = "UPPERCASEToolStripMenuItem"
        UPPERCASEToolStripMenuItem.Size = New Size(185, 22)
        UPPERCASEToolStripMenuItem.Text = "UPPERCASE"
        ' 
        ' LowercaseToolStripMenuItem
        ' 
        LowercaseToolStripMenuItem.Name = "LowercaseToolStripMenuItem"
        LowercaseToolStripMenuItem.Size = New Size(185, 22)
        LowercaseToolStripMenuItem.Text = "Lowercase"
        ' 
        ' TOOGLECASEToolStripMenuItem
        ' 
        TOOGLECASEToolStripMenuItem.Name = "TOOGLECASEToolStripMenuItem"
        TOOGLECASEToolStripMenuItem.Size = New Size(185, 22)
        TOOGLECASEToolStripMenuItem.Text = "tOOGLE cASE"
        ' 
        ' CapitalizeEachWordToolStripMenuItem
        ' 
        CapitalizeEachWordToolStripMenuItem.Name = "CapitalizeEachWordToolStripMenuItem"
        CapitalizeEachWordToolStripMenuItem.Size = New Size(185, 22)
        CapitalizeEachWordToolStripMenuItem.Text = "Capitalize Each Word"
        ' 
        ' SentenceCaseToolStripMenuItem
        ' 
        SentenceCaseToolStripMenuItem.Name = "SentenceCaseToolStripMenuItem"
        SentenceCaseToolStripMenuItem.Size = New Size(185, 22)
        SentenceCaseToolStripMenuItem.Text = "Sentence case"
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(233, 6)
        ' 
        ' miAddComment
        ' 
        miAddComment.Name = "miAddComment"
        miAddComment.Size = New Size(236, 22)
        miAddComment.Text = "Add Comment"
        ' 
        ' ToolStripSeparator2
        ' 
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(233, 6)
        ' 
        ' miAddTabSpace
        ' 
        miAddTabSpace.Name = "miAddTabSpace"
        miAddTabSpace.Size = New Size(236, 22)
        miAddTabSpace.Text = "Add Tab Space"
        ' 
        ' miAddTableCellSpace
        ' 
        miAddTableCellSpace.Name = "miAddTableCellSpace"
        miAddTableCellSpace.Size = New Size(236, 22)
        miAddTableCellSpace.Text = "Add Table Cell Space"
        ' 
        ' ToolStripSeparator3
        ' 
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(233, 6)
        ' 
        ' miPasteImage
        ' 
        miPasteImage.Name = "miPasteImage"
        miPasteImage.Size = New Size(236, 22)
        miPasteImage.Text = "Paste Image"
        ' 
        ' miAddImage
        ' 
        miAddImage.Name = "miAddImage"
        miAddImage.Size = New Size(236, 22)
        miAddImage.Text = "Add Image"
        ' 
        ' WarpTextToolStripMenuItem
        ' 
        WarpTextToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {InLineWithTextToolStripMenuItem, SquareToolStripMenuItem, TightToolStripMenuItem, ThroughtToolStripMenuItem, TopAndBottomToolStripMenuItem, BehindTextToolStripMenuItem, InFrontOfTextToolStripMenuItem})
        WarpTextToolStripMenuItem.Name = "WarpTextToolStripMenuItem"
        WarpTextToolStripMenuItem.Size = New Size(236, 22)
        WarpTextToolStripMenuItem.Text = "Warp Text"
        ' 
        ' InLineWithTextToolStripMenuItem
        ' 
        InLineWithTextToolStripMenuItem.Name = "InLineWithTextToolStripMenuItem"
        InLineWithTextToolStripMenuItem.Size = New Size(160, 22)
        InLineWithTextToolStripMenuItem.Text = "In line with text"
        ' 
        ' SquareToolStripMenuItem
        ' 
        SquareToolStripMenuItem.Name = "SquareToolStripMenuItem"
        SquareToolStripMenuItem.Size = New Size(160, 22)
        SquareToolStripMenuItem.Text = "Square"
        ' 
        ' TightToolStripMenuItem
        ' 
        TightToolStripMenuItem.Name = "TightToolStripMenuItem"
        TightToolStripMenuItem.Size = New Size(160, 22)
        TightToolStripMenuItem.Text = "Tight"
        ' 
        ' ThroughtToolStripMenuItem
        ' 
        ThroughtToolStripMenuItem.Name = "ThroughtToolStripMenuItem"
        ThroughtToolStripMenuItem.Size = New Size(160, 22)
        ThroughtToolStripMenuItem.Text = "Through"
        ' 
        ' TopAndBottomToolStripMenuItem
        ' 
        TopAndBottomToolStripMenuItem.Name = "TopAndBottomToolStripMenuItem"
        TopAndBottomToolStripMenuItem.Size = New Size(160, 22)
        TopAndBottomToolStripMenuItem.Text = "Top and Bottom"
        ' 
        ' BehindTextToolStripMenuItem
        ' 
        BehindTextToolStripMenuItem.Name = "BehindTextToolStripMenuItem"
        BehindTextToolStripMenuItem.Size = New Size(160, 22)
        BehindTextToolStripMenuItem.Text = "Behind Text"
        ' 
        ' InFrontOfTextToolStripMenuItem
        ' 
        InFrontOfTextToolStripMenuItem.Name = "InFrontOfTextToolStripMenuItem"
        InFrontOfTextToolStripMenuItem.Size = New Size(160, 22)
        InFrontOfTextToolStripMenuItem.Text = "In front of text"
        ' 
        ' ToolStripSeparator4
        ' 
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New Size(233, 6)
        ' 
        ' miSaveProject
        ' 
        miSaveProject.Name = "miSaveProject"
        miSaveProject.Size = New Size(236, 22)
        miSaveProject.Text = "Save Project"
        ' 
        ' miLoadProject
        ' 
        miLoadProject.Name = "miLoadProject"
        miLoadProject.Size = New Size(236, 22)
        miLoadProject.Text = "Load Project"
        ' 
        ' miChangeSelectedFont
        ' 
        miChangeSelectedFont.Name = "miChangeSelectedFont"
        miChangeSelectedFont.Size = New Size(236, 22)
        miChangeSelectedFont.Text = "Change Selected Font"
        ' 
        ' ToolStripSeparator6
        ' 
        ToolStripSeparator6.Name = "ToolStripSeparator6"
        ToolStripSeparator6.Size = New Size(233, 6)
        ' 
        ' SearchKeywordToolStripMenuItem
        ' 
        SearchKeywordToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ExactMatchToolStripMenuItem, ContainsToolStripMenuItem, SearchAllSosmedToolStripMenuItem, SearchInUrlToolStripMenuItem, SearchInTitleToolStripMenuItem, SearchInAllDocToolStripMenuItem, SearchInMapsToolStripMenuItem})
        SearchKeywordToolStripMenuItem.Name = "SearchKeywordToolStripMenuItem"
        SearchKeywordToolStripMenuItem.Size = New Size(236, 22)
        SearchKeywordToolStripMenuItem.Text = "Search Keyword"
        ' 
        ' ExactMatchToolStripMenuItem
        ' 
        ExactMatchToolStripMenuItem.Name = "ExactMatchToolStripMenuItem"
        ExactMatchToolStripMenuItem.Size = New Size(171, 22)
        ExactMatchToolStripMenuItem.Text = "Exact Match"
        ' 
        ' ContainsToolStripMenuItem
        ' 
        ContainsToolStripMenuItem.Name = "ContainsToolStripMenuItem"
        ContainsToolStripMenuItem.Size = New Size(171, 22)
        ContainsToolStripMenuItem.Text = "Contains"
        ' 
        ' SearchAllSosmedToolStripMenuItem
        ' 
        SearchAllSosmedToolStripMenuItem.Name = "SearchAllSosmedToolStripMenuItem"
        SearchAllSosmedToolStripMenuItem.Size = New Size(171, 22)
        SearchAllSosmedToolStripMenuItem.Text = "Search All Sosmed"
        ' 
        ' SearchInUrlToolStripMenuItem
        ' 
        SearchInUrlToolStripMenuItem.Name = "SearchInUrlToolStripMenuItem"
        SearchInUrlToolStripMenuItem.Size = New Size(171, 22)
        SearchInUrlToolStripMenuItem.Text = "Search In Url"
        ' 
        ' SearchInTitleToolStripMenuItem
        ' 
        SearchInTitleToolStripMenuItem.Name = "SearchInTitleToolStripMenuItem"
        SearchInTitleToolStripMenuItem.Size = New Size(171, 22)
        SearchInTitleToolStripMenuItem.Text = "Search In Title"
        ' 
        ' SearchInAllDocToolStripMenuItem
        ' 
        SearchInAllDocToolStripMenuItem.Name = "SearchInAllDocToolStripMenuItem"
        SearchInAllDocToolStripMenuItem.Size = New Size(171, 22)
        SearchInAllDocToolStripMenuItem.Text = "Search In All Doc"
        ' 
        ' SearchInMapsToolStripMenuItem
        ' 
        SearchInMapsToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {GoogleToolStripMenuItem, BingToolStripMenuItem, AppleToolStripMenuItem, YandexToolStripMenuItem, ArcgisToolStripMenuItem, EarthEngineToolStripMenuItem, SentinelToolStripMenuItem, ToolforgeToolStripMenuItem, FlickrToolStripMenuItem, PastvuToolStripMenuItem, ZoomEarthToolStripMenuItem, PeakFinderToolStripMenuItem, WikiMapiaToolStripMenuItem, CopernixToolStripMenuItem, Strava4ToolStripMenuItem, OpenStreetToolStripMenuItem, OneMillionToolStripMenuItem, CitiesToolStripMenuItem, KartaViewToolStripMenuItem, MapIllaryToolStripMenuItem})
        SearchInMapsToolStripMenuItem.Name = "SearchInMapsToolStripMenuItem"
        SearchInMapsToolStripMenuItem.Size = New Size(171, 22)
        SearchInMapsToolStripMenuItem.Text = "Search In Maps"
        ' 
        ' GoogleToolStripMenuItem
        ' 
        GoogleToolStripMenuItem.Name = "GoogleToolStripMenuItem"
        GoogleToolStripMenuItem.Size = New Size(188, 22)
        GoogleToolStripMenuItem.Text = "Google"
        ' 
        ' BingToolStripMenuItem
        ' 
        BingToolStripMenuItem.Name = "BingToolStripMenuItem"
        BingToolStripMenuItem.Size = New Size(188, 22)
        BingToolStripMenuItem.Text = "Bing"
        ' 
        ' AppleToolStripMenuItem
        ' 
        AppleToolStripMenuItem.Name = "AppleToolStripMenuItem"
        AppleToolStripMenuItem.Size = New Size(188, 22)
        AppleToolStripMenuItem.Text = "Apple"
        ' 
        ' YandexToolStripMenuItem
        ' 
        YandexToolStripMenuItem.Name = "YandexToolStripMenuItem"
        YandexToolStripMenuItem.Size = New Size(188, 22)
        YandexToolStripMenuItem.Text = "Yandex"
        ' 
        ' ArcgisToolStripMenuItem
        ' 
        ArcgisToolStripMenuItem.Name = "ArcgisToolStripMenuItem"
        ArcgisToolStripMenuItem.Size = New Size(188, 22)
        ArcgisToolStripMenuItem.Text = "Arcgis"
        ' 
        ' EarthEngineToolStripMenuItem
        ' 
        EarthEngineToolStripMenuItem.Name = "EarthEngineToolStripMenuItem"
        EarthEngineToolStripMenuItem.Size = New Size(188, 22)
        EarthEngineToolStripMenuItem.Text = "EarthEngine"
        ' 
        ' SentinelToolStripMenuItem
        ' 
        SentinelToolStripMenuItem.Name = "SentinelToolStripMenuItem"
        SentinelToolStripMenuItem.Size = New Size(188, 22)
        SentinelToolStripMenuItem.Text = "Sentinel"
        ' 
        ' ToolforgeToolStripMenuItem
        ' 
        ToolforgeToolStripMenuItem.Name = "ToolforgeToolStripMenuItem"
        ToolforgeToolStripMenuItem.Size = New Size(188, 22)
        ToolforgeToolStripMenuItem.Text = "Toolforge"
        ' 
        ' FlickrToolStripMenuItem
        ' 
        FlickrToolStripMenuItem.Name = "FlickrToolStripMenuItem"
        FlickrToolStripMenuItem.Size = New Size(188, 22)
        FlickrToolStripMenuItem.Text = "Flickr"
        ' 
        ' PastvuToolStripMenuItem
        ' 
        PastvuToolStripMenuItem.Name = "PastvuToolStripMenuItem"
        PastvuToolStripMenuItem.Size = New Size(188, 22)
        PastvuToolStripMenuItem.Text = "Pastvu"
        ' 
        ' ZoomEarthToolStripMenuItem
        ' 
        ZoomEarthToolStripMenuItem.Name = "ZoomEarthToolStripMenuItem"
        ZoomEarthToolStripMenuItem.Size = New Size(188, 22)
        ZoomEarthToolStripMenuItem.Text = "Zoom Earth"
        ' 
        ' PeakFinderToolStripMenuItem
        ' 
        PeakFinderToolStripMenuItem.Name = "PeakFinderToolStripMenuItem"
        PeakFinderToolStripMenuItem.Size = New Size(188, 22)
        PeakFinderToolStripMenuItem.Text = "PeakFinder"
        ' 
        ' WikiMapiaToolStripMenuItem
        ' 
        WikiMapiaToolStripMenuItem.Name = "WikiMapiaToolStripMenuItem"
        WikiMapiaToolStripMenuItem.Size = New Size(188, 22)
        WikiMapiaToolStripMenuItem.Text = "WikiMapia"
        ' 
        ' CopernixToolStripMenuItem
        ' 
        CopernixToolStripMenuItem.Name = "CopernixToolStripMenuItem"
        CopernixToolStripMenuItem.Size = New Size(188, 22)
        CopernixToolStripMenuItem.Text = "Copernix"
        ' 
        ' Strava4ToolStripMenuItem
        ' 
        Strava4ToolStripMenuItem.Name = "Strava4ToolStripMenuItem"
        Strava4ToolStripMenuItem.Size = New Size(188, 22)
        Strava4ToolStripMenuItem.Text = "Strava"
        ' 
        ' OpenStreetToolStripMenuItem
        ' 
        OpenStreetToolStripMenuItem.Name = "OpenStreetToolStripMenuItem"
        OpenStreetToolStripMenuItem.Size = New Size(188, 22)
        OpenStreetToolStripMenuItem.Text = "OpenStreet Map"
        ' 
        ' OneMillionToolStripMenuItem
        ' 
        OneMillionToolStripMenuItem.Name = "OneMillionToolStripMenuItem"
        OneMillionToolStripMenuItem.Size = New Size(188, 22)
        OneMillionToolStripMenuItem.Text = "OneMillionTweetMap"
        ' 
        ' CitiesToolStripMenuItem
        ' 
        CitiesToolStripMenuItem.Name = "CitiesToolStripMenuItem"
        CitiesToolStripMenuItem.Size = New Size(188, 22)
        CitiesToolStripMenuItem.Text = "360 Cities"
        ' 
        ' KartaViewToolStripMenuItem
        ' 
        KartaViewToolStripMenuItem.Name = "KartaViewToolStripMenuItem"
        KartaViewToolStripMenuItem.Size = New Size(188, 22)
        KartaViewToolStripMenuItem.Text = "KartaView"
        ' 
        ' MapIllaryToolStripMenuItem
        ' 
        MapIllaryToolStripMenuItem.Name = "MapIllaryToolStripMenuItem"
        MapIllaryToolStripMenuItem.Size = New Size(188, 22)
        MapIllaryToolStripMenuItem.Text = "Mapillary"
        ' 
        ' LookupToolStripMenuItem
        ' 
        LookupToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {DomainToolStripMenuItem, IPAddressToolStripMenuItem, IMEIToolStripMenuItem, IMSIToolStripMenuItem, RegistrationToolStripMenuItem, UsernameToolStripMenuItem, MACAddressToolStripMenuItem, CombToolStripMenuItem})
        LookupToolStripMenuItem.Name = "LookupToolStripMenuItem"
        LookupToolStripMenuItem.Size = New Size(236, 22)
        LookupToolStripMenuItem.Text = "Lookup"
        ' 
        ' DomainToolStripMenuItem
        ' 
        DomainToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {LinkToolStripMenuItem, StatusToolStripMenuItem, AbuseToolStripMenuItem, EventToolStripMenuItem, SecureDNSToolStripMenuItem, NameServerToolStripMenuItem, RDAPToolStripMenuItem, NoticesToolStripMenuItem})
        DomainToolStripMenuItem.Name = "DomainToolStripMenuItem"
        DomainToolStripMenuItem.Size = New Size(146, 22)
        DomainToolStripMenuItem.Text = "Domain"
        ' 
        ' LinkToolStripMenuItem
        ' 
        LinkToolStripMenuItem.Name = "LinkToolStripMenuItem"
        LinkToolStripMenuItem.Size = New Size(141, 22)
        LinkToolStripMenuItem.Text = "Link"
        ' 
        ' StatusToolStripMenuItem
        ' 
        StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        StatusToolStripMenuItem.Size = New Size(141, 22)
        StatusToolStripMenuItem.Text = "Status"
        ' 
        ' AbuseToolStripMenuItem
        ' 
        AbuseToolStripMenuItem.Name = "AbuseToolStripMenuItem"
        AbuseToolStripMenuItem.Size = New Size(141, 22)
        AbuseToolStripMenuItem.Text = "Abuse"
        ' 
        ' EventToolStripMenuItem
        ' 
        EventToolStripMenuItem.Name = "EventToolStripMenuItem"
        EventToolStripMenuItem.Size = New Size(141, 22)
        EventToolStripMenuItem.Text = "Event"
        ' 
        ' SecureDNSToolStripMenuItem
        ' 
        SecureDNSToolStripMenuItem.Name = "SecureDNSToolStripMenuItem"
        SecureDNSToolStripMenuItem.Size = New Size(141, 22)
        SecureDNSToolStripMenuItem.Text = "Secure DNS"
        ' 
        ' NameServerToolStripMenuItem
        ' 
        NameServerToolStripMenuItem.Name = "NameServerToolStripMenuItem"
        NameServerToolStripMenuItem.Size = New Size(141, 22)
        NameServerToolStripMenuItem.Text = "Name Server"
        ' 
        ' RDAPToolStripMenuItem
        ' 
        RDAPToolStripMenuItem.Name = "RDAPToolStripMenuItem"
        RDAPToolStripMenuItem.Size = New Size(141, 22)
        RDAPToolStripMenuItem.Text = "RDAP"
        ' 
        ' NoticesToolStripMenuItem
        ' 
        NoticesToolStripMenuItem.Name = "NoticesToolStripMenuItem"
        NoticesToolStripMenuItem.Size = New Size(141, 22)
        NoticesToolStripMenuItem.Text = "Notices"
        ' 
        ' IPAddressToolStripMenuItem
        ' 
        IPAddressToolStripMenuItem.Name = "IPAddressToolStripMenuItem"
        IPAddressToolStripMenuItem.Size = New Size(146, 22)
        IPAddressToolStripMenuItem.Text = "IP Address"
        ' 
        ' IMEIToolStripMenuItem
        ' 
        IMEIToolStripMenuItem.Name = "IMEIToolStripMenuItem"
        IMEIToolStripMenuItem.Size = New Size(146, 22)
        IMEIToolStripMenuItem.Text = "IMEI"
        ' 
        ' IMSIToolStripMenuItem
        ' 
        IMSIToolStripMenuItem.Name = "IMSIToolStripMenuItem"
        IMSIToolStripMenuItem.Size = New Size(146, 22)
        IMSIToolStripMenuItem.Text = "IMSI"
        ' 
        ' RegistrationToolStripMenuItem
        ' 
        RegistrationToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {PhoneToolStripMenuItem, EmailToolStripMenuItem})
        RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        RegistrationToolStripMenuItem.Size = New Size(146, 22)
        RegistrationToolStripMenuItem.Text = "Registration"
        ' 
        ' PhoneToolStripMenuItem
        ' 
        PhoneToolStripMenuItem.Name = "PhoneToolStripMenuItem"
        PhoneToolStripMenuItem.Size = New Size(108, 22)
        PhoneToolStripMenuItem.Text = "Phone"
        ' 
        ' EmailToolStripMenuItem
        ' 
        EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        EmailToolStripMenuItem.Size = New Size(108, 22)
        EmailToolStripMenuItem.Text = "Email"
        ' 
        ' UsernameToolStripMenuItem
        ' 
        UsernameToolStripMenuItem.Name = "UsernameToolStripMenuItem"
        UsernameToolStripMenuItem.Size = New Size(146, 22)
        UsernameToolStripMenuItem.Text = "Username"
        ' 
        ' MACAddressToolStripMenuItem
        ' 
        MACAddressToolStripMenuItem.Name = "MACAddressToolStripMenuItem"
        MACAddressToolStripMenuItem.Size = New Size(146, 22)
        MACAddressToolStripMenuItem.Text = "MAC Address"
        ' 
        ' CombToolStripMenuItem
        ' 
        CombToolStripMenuItem.Name = "CombToolStripMenuItem"
        CombToolStripMenuItem.Size = New Size(146, 22)
        CombToolStripMenuItem.Text = "Comb"
        ' 
        ' msMain
        ' 
        msMain.BackColor = Color.FromArgb(CByte(45), CByte(45), CByte(48))
        msMain.ForeColor = Color.White
        msMain.Items.AddRange(New ToolStripItem() {fileToolStripMenuItem, editToolStripMenuItem, PreviewPDFToolStripMenuItem, NewWindowToolStripMenuItem, aboutToolStripMenuItem, ActivateLicenseToolStripMenuItem})
        msMain.Location = New Point(0, 0)
        msMain.Name = "msMain"
        msMain.RenderMode = ToolStripRenderMode.System
        msMain.Size = New Size(1329, 24)
        msMain.TabIndex = 1
        msMain.Text = "msMain"
        ' 
        ' fileToolStripMenuItem
        ' 
        fileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {NewToolStripMenuItem, msSaveProject, msLoadProject, msExit})
        fileToolStripMenuItem.Name = "fileToolStripMenuItem"
        fileToolStripMenuItem.Size = New Size(40, 20)
        fileToolStripMenuItem.Text = "FILE"
        ' 
        ' NewToolStripMenuItem
        ' 
        NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        NewToolStripMenuItem.Size = New Size(140, 22)
        NewToolStripMenuItem.Text = "New Project"
        ' 
        ' msSaveProject
        ' 
        msSaveProject.Name = "msSaveProject"
        msSaveProject.Size = New Size(140, 22)
        msSaveProject.Text = "Save Project"
        ' 
        ' msLoadProject
        ' 
        msLoadProject.Name = "msLoadProject"
        msLoadProject.Size = New Size(140, 22)
        msLoadProject.Text = "Load Project"
        ' 
        ' msExit
        ' 
        msExit.Name = "msExit"
        msExit.Size = New Size(140, 22)
        msExit.Text = "Exit"
        ' 
        ' editToolStripMenuItem
        ' 
        editToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {msChangeSelectedFont, msPasteImage, msAddImage, SyntaxColorFormatToolStripMenuItem, FindToolStripMenuItem, FindReplaceToolStripMenuItem, WordWrapToolStripMenuItem, AutoSelectionWordToolStripMenuItem, TemplateThemeToolStripMenuItem, PDFSizeToolStripMenuItem, UpdateContextMenuToolStripMenuItem, LoadLocalContextMenuToolStripMenuItem, LoadLocalTabToolStripMenuItem})
        editToolStripMenuItem.Name = "editToolStripMenuItem"
        editToolStripMenuItem.Size = New Size(43, 20)
        editToolStripMenuItem.Text = "EDIT"
        ' 
        ' msChangeSelectedFont
        ' 
        msChangeSelectedFont.Name = "msChangeSelectedFont"
        msChangeSelectedFont.Size = New Size(209, 22)
        msChangeSelectedFont.Text = "Change Selected Font"
        ' 
        ' msPasteImage
        ' 
        msPasteImage.Name = "msPasteImage"
        msPasteImage.Size = New Size(209, 22)
        msPasteImage.Text = "Paste Image"
        ' 
        ' msAddImage
        ' 
        msAddImage.Name = "msAddImage"
        msAddImage.Size = New Size(209, 22)
        msAddImage.Text = "Add Image"
        ' 
        ' SyntaxColorFormatToolStripMenuItem
        ' 
        SyntaxColorFormatToolStripMenuItem.Name = "SyntaxColorFormatToolStripMenuItem"
        SyntaxColorFormatToolStripMenuItem.Size = New Size(209, 22)
        SyntaxColorFormatToolStripMenuItem.Text = "Syntax Color Format"
        ' 
        ' FindToolStripMenuItem
        ' 
        FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        FindToolStripMenuItem.Size = New Size(209, 22)
        FindToolStripMenuItem.Text = "Find"
        ' 
        ' FindReplaceToolStripMenuItem
        ' 
        FindReplaceToolStripMenuItem.Name = "FindReplaceToolStripMenuItem"
        FindReplaceToolStripMenuItem.Size = New Size(209, 22)
        FindReplaceToolStripMenuItem.Text = "Find And Replace"
        ' 
        ' WordWrapToolStripMenuItem
        ' 
        WordWrapToolStripMenuItem.Name = "WordWrapToolStripMenuItem"
        WordWrapToolStripMenuItem.Size = New Size(209, 22)
        WordWrapToolStripMenuItem.Text = "Word Wrap"
        ' 
        ' AutoSelectionWordToolStripMenuItem
        ' 
        AutoSelectionWordToolStripMenuItem.Name = "AutoSelectionWordToolStripMenuItem"
        AutoSelectionWordToolStripMenuItem.Size = New Size(209, 22)
        AutoSelectionWordToolStripMenuItem.Text = "Auto Selection Word"
        ' 
        ' TemplateThemeToolStripMenuItem
        ' 
        TemplateThemeToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {DarkToolStripMenuItem, LightToolStripMenuItem, SolarizedDarkToolStripMenuItem, SolarizedLightToolStripMenuItem, MonokaiToolStripMenuItem, DraculaToolStripMenuItem, TwilightToolStripMenuItem, OceanToolStripMenuItem, ForestToolStripMenuItem, HighContrastToolStripMenuItem, PastelToolStripMenuItem, NeonToolStripMenuItem})
        TemplateThemeToolStripMenuItem.Name = "TemplateThemeToolStripMenuItem"
        TemplateThemeToolStripMenuItem.Size = New Size(209, 22)
        TemplateThemeToolStripMenuItem.Text = "Template Theme"
        ' 
        ' DarkToolStripMenuItem
        ' 
        DarkToolStripMenuItem.Name = "DarkToolStripMenuItem"
        DarkToolStripMenuItem.Size = New Size(151, 22)
        DarkToolStripMenuItem.Text = "Dark"
        ' 
        ' LightToolStripMenuItem
        ' 
        LightToolStripMenuItem.Name = "LightToolStripMenuItem"
        LightToolStripMenuItem.Size = New Size(151, 22)
        LightToolStripMenuItem.Text = "Light"
        ' 
        ' SolarizedDarkToolStripMenuItem
        ' 
        SolarizedDarkToolStripMenuItem.Name = "SolarizedDarkToolStripMenuItem"
        SolarizedDarkToolStripMenuItem.Size = New Size(151, 22)
        SolarizedDarkToolStripMenuItem.Text = "Solarized Dark"
        ' 
        ' SolarizedLightToolStripMenuItem
        ' 
        SolarizedLightToolStripMenuItem.Name = "SolarizedLightToolStripMenuItem"
        SolarizedLightToolStripMenuItem.Size = New Size(151, 22)
        SolarizedLightToolStripMenuItem.Text = "Solarized Light"
        ' 
        ' MonokaiToolStripMenuItem
        ' 
        MonokaiToolStripMenuItem.Name = "MonokaiToolStripMenuItem"
        MonokaiToolStripMenuItem.Size = New Size(151, 22)
        MonokaiToolStripMenuItem.Text = "Monokai"
        ' 
        ' DraculaToolStripMenuItem
        ' 
        DraculaToolStripMenuItem.Name = "DraculaToolStripMenuItem"
        DraculaToolStripMenuItem.Size = New Size(151, 22)
        DraculaToolStripMenuItem.Text = "Dracula"
        ' 
        ' TwilightToolStripMenuItem
        ' 
        TwilightToolStripMenuItem.Name = "TwilightToolStripMenuItem"
        TwilightToolStripMenuItem.Size = New Size(151, 22)
        TwilightToolStripMenuItem.Text = "Twilight"
        ' 
        ' OceanToolStripMenuItem
        ' 
        OceanToolStripMenuItem.Name = "OceanToolStripMenuItem"
        OceanToolStripMenuItem.Size = New Size(151, 22)
        OceanToolStripMenuItem.Text = "Ocean"
        ' 
        ' ForestToolStripMenuItem
        ' 
        ForestToolStripMenuItem.Name = "ForestToolStripMenuItem"
        ForestToolStripMenuItem.Size = New Size(151, 22)
        ForestToolStripMenuItem.Text = "Forest"
        ' 
        ' HighContrastToolStripMenuItem
        ' 
        HighContrastToolStripMenuItem.Name = "HighContrastToolStripMenuItem"
        HighContrastToolStripMenuItem.Size = New Size(151, 22)
        HighContrastToolStripMenuItem.Text = "High Contrast"
        ' 
        ' PastelToolStripMenuItem
        ' 
        PastelToolStripMenuItem.Name = "PastelToolStripMenuItem"
        PastelToolStripMenuItem.Size = New Size(151, 22)
        PastelToolStripMenuItem.Text = "Pastel"
        ' 
        ' NeonToolStripMenuItem
        ' 
        NeonToolStripMenuItem.Name = "NeonToolStripMenuItem"
        NeonToolStripMenuItem.Size = New Size(151, 22)
        NeonToolStripMenuItem.Text = "Neon"
        ' 
        ' PDFSizeToolStripMenuItem
        ' 
        PDFSizeToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {PaperToolStripMenuItem, CustomToolStripMenuItem})
        PDFSizeToolStripMenuItem.Name = "PDFSizeToolStripMenuItem"
        PDFSizeToolStripMenuItem.Size = New Size(209, 22)
        PDFSizeToolStripMenuItem.Text = "PDF Size"
        ' 
        ' PaperToolStripMenuItem
        ' 
        PaperToolStripMenuItem.Name = "PaperToolStripMenuItem"
        PaperToolStripMenuItem.Size = New Size(116, 22)
        PaperToolStripMenuItem.Text = "Paper"
        ' 
        ' CustomToolStripMenuItem
        ' 
        CustomToolStripMenuItem.Name = "CustomToolStripMenuItem"
        CustomToolStripMenuItem.Size = New Size(116, 22)
        CustomToolStripMenuItem.Text = "Custom"
        ' 
        ' UpdateContextMenuToolStripMenuItem
        ' 
        UpdateContextMenuToolStripMenuItem.Name = "UpdateContextMenuToolStripMenuItem"
        UpdateContextMenuToolStripMenuItem.Size = New Size(209, 22)
        UpdateContextMenuToolStripMenuItem.Text = "Update Context Menu"
        ' 
        ' LoadLocalContextMenuToolStripMenuItem
        ' 
        LoadLocalContextMenuToolStripMenuItem.Name = "LoadLocalContextMenuToolStripMenuItem"
        LoadLocalContextMenuToolStripMenuItem.Size = New Size(209, 22)
        LoadLocalContextMenuToolStripMenuItem.Text = "Load Local Context Menu"
        ' 
        ' LoadLocalTabToolStripMenuItem
        ' 
        LoadLocalTabToolStripMenuItem.Name = "LoadLocalTabToolStripMenuItem"
        LoadLocalTabToolStripMenuItem.Size = New Size(209, 22)
        LoadLocalTabToolStripMenuItem.Text = "Load Local Tab"
        ' 
        ' PreviewPDFToolStripMenuItem
        ' 
        PreviewPDFToolStripMenuItem.Name = "PreviewPDFToolStripMenuItem"
        PreviewPDFToolStripMenuItem.Size = New Size(84, 20)
        PreviewPDFToolStripMenuItem.Text = "Preview PDF"
        ' 
        ' NewWindowToolStripMenuItem
        ' 
        NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        NewWindowToolStripMenuItem.Size = New Size(90, 20)
        NewWindowToolStripMenuItem.Text = "New Window"
        ' 
        ' aboutToolStripMenuItem
        ' 
        aboutToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {msAbout, ChangeLogToolStripMenuItem, CheckUpdateToolStripMenuItem})
        aboutToolStripMenuItem.Name = "aboutToolStripMenuItem"
        aboutToolStripMenuItem.Size = New Size(58, 20)
        aboutToolStripMenuItem.Text = "ABOUT"
        ' 
        ' msAbout
        ' 
        msAbout.Name = "msAbout"
        msAbout.Size = New Size(148, 22)
        msAbout.Text = "About"
        ' 
        ' ChangeLogToolStripMenuItem
        ' 
        ChangeLogToolStripMenuItem.Name = "ChangeLogToolStripMenuItem"
        ChangeLogToolStripMenuItem.Size = New Size(148, 22)
        ChangeLogToolStripMenuItem.Text = "ChangeLog"
        ' 
        ' CheckUpdateToolStripMenuItem
        ' 
        CheckUpdateToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {OfficialWebsiteToolStripMenuItem, OfficialTelegramToolStripMenuItem})
        CheckUpdateToolStripMenuItem.Name = "CheckUpdateToolStripMenuItem"
        CheckUpdateToolStripMenuItem.Size = New Size(148, 22)
        CheckUpdateToolStripMenuItem.Text = "Check Update"
        ' 
        ' OfficialWebsiteToolStripMenuItem
        ' 
        OfficialWebsiteToolStripMenuItem.Name = "OfficialWebsiteToolStripMenuItem"
        OfficialWebsiteToolStripMenuItem.Size = New Size(164, 22)
        OfficialWebsiteToolStripMenuItem.Text = "Official Website"
        ' 
        ' OfficialTelegramToolStripMenuItem
        ' 
        OfficialTelegramToolStripMenuItem.Name = "OfficialTelegramToolStripMenuItem"
        OfficialTelegramToolStripMenuItem.Size = New Size(164, 22)
        OfficialTelegramToolStripMenuItem.Text = "Official Telegram"
        ' 
        ' ActivateLicenseToolStripMenuItem
        ' 
        ActivateLicenseToolStripMenuItem.Name = "ActivateLicenseToolStripMenuItem"
        ActivateLicenseToolStripMenuItem.Size = New Size(104, 20)
        ActivateLicenseToolStripMenuItem.Text = "Activate License"
        ' 
        ' StatusStrip1
        ' 
        StatusStrip1.BackColor = Color.FromArgb(CByte(30), CByte(30), CByte(30))
        StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1, ToolStripStatusLabel2, ToolStripStatusLabel3, ToolStripStatusLabel4, ToolStripStatusLabel5, ToolStripStatusLabel6, ToolStripStatusLabel7, ToolStripStatusLabel8, ToolStripProgressBar1})
        StatusStrip1.Location = New Point(0, 650)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.RenderMode = ToolStripRenderMode.ManagerRenderMode
        StatusStrip1.Size = New Size(1329, 22)
        StatusStrip1.TabIndex = 3
        StatusStrip1.Text = "StatusStrip1"
        ' 
        ' ToolStripStatusLabel1
        ' 
        ToolStripStatusLabel1.ForeColor = SystemColors.ButtonFace
        ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        ToolStripStatusLabel1.Size = New Size(120, 17)
        ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        ' 
        ' ToolStripStatusLabel2
        ' 
        ToolStripStatusLabel2.ForeColor = SystemColors.ButtonHighlight
        ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        ToolStripStatusLabel2.Size = New Size(120, 17)
        ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        ' 
        ' ToolStripStatusLabel3
        ' 
        ToolStripStatusLabel3.ForeColor = SystemColors.ButtonFace
        ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        ToolStripStatusLabel3.Size = New Size(120, 17)
        ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        ' 
        ' ToolStripStatusLabel4
        ' 
        ToolStripStatusLabel4.ForeColor = SystemColors.ButtonFace
        ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        ToolStripStatusLabel4.Size = New Size(120, 17)
        ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        ' 
        ' ToolStripStatusLabel5
        ' 
        ToolStripStatusLabel5.ForeColor = SystemColors.ButtonFace
        ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        ToolStripStatusLabel5.Size = New Size(120, 17)
        ToolStripStatusLabel5.Text = "ToolStripStatusLabel5"
        ' 
        ' ToolStripStatusLabel6
        ' 
        ToolStripStatusLabel6.ForeColor = SystemColors.ButtonFace
        ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        ToolStripStatusLabel6.Size = New Size(120, 17)
        ToolStripStatusLabel6.Text = "ToolStripStatusLabel6"
        ' 
        ' ToolStripStatusLabel7
        ' 
        ToolStripStatusLabel7.ForeColor = SystemColors.ButtonFace
        ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        ToolStripStatusLabel7.Size = New Size(120, 17)
        ToolStripStatusLabel7.Text = "ToolStripStatusLabel7"
        ' 
        ' ToolStripStatusLabel8
        ' 
        ToolStripStatusLabel8.ForeColor = Color.White
        ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        ToolStripStatusLabel8.Size = New Size(0, 17)
        ' 
        ' ToolStripProgressBar1
        ' 
        ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        ToolStripProgressBar1.Size = New Size(100, 16)
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Controls.Add(TabPage5)
        TabControl1.Dock = DockStyle.Fill
        TabControl1.Location = New Point(0, 24)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1329, 626)
        TabControl1.TabIndex = 4
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(rtbEditor)
        TabPage1.Location = New Point(4, 22)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(1321, 600)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Analyst Workspace"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' TabPage2
        ' 
        TabPage2.BackColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        TabPage2.Location = New Point(4, 22)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(1321, 600)
        TabPage2.TabIndex = 1
        TabPage2.Text = "BTS Analysis"
        ' 
        ' TabPage3
        ' 
        TabPage3.Location = New Point(4, 22)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New Padding(3)
        TabPage3.Size = New Size(1321, 600)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Ai Response Parser"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' TabPage4
        ' 
        TabPage4.Location = New Point(4, 22)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New Padding(3)
        TabPage4.Size = New Size(1321, 600)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Chart Maker"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' TabPage5
        ' 
        TabPage5.Location = New Point(4, 22)
        TabPage5.Name = "TabPage5"
        TabPage5.Padding = New Padding(3)
        TabPage5.Size = New Size(1321, 600)
        TabPage5.TabIndex = 4
        TabPage5.Text = "CDR, TRACE IMEI & CELLDUMP ANALYZER"
        TabPage5.UseVisualStyleBackColor = True
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(45), CByte(45), CByte(48))
        ClientSize = New Size(1329, 672)
        Controls.Add(TabControl1)
        Controls.Add(StatusStrip1)
        Controls.Add(msMain)
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        MainMenuStrip = msMain
        Name = "Form1"
        Text = "Analyst Notepad | Example Case --v1.0.0"
        cmsEditor.ResumeLayout(False)
        msMain.ResumeLayout(False)
        msMain.PerformLayout()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
