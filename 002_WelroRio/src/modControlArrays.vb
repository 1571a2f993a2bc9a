''' <summary>
''' Gives the rest of the program one fixed set of names for controls that live on the application's
''' forms. Each Load sub copies control references from one form's default instance into these
''' module fields. Many loaders write the same field names, such as webPrint, picPhoto1,
''' cboShowView, cboShowType and picColors, so whichever loader ran last decides which form those
''' names point to. Code that reads a field must first call the loader for the form it works with;
''' otherwise the field is Nothing or still points at an earlier form's control. Numbered controls
''' such as picColor0 to picColor9 are gathered into arrays so callers can index them in loops.
''' </summary>
Module modControlArrays
    ''' <summary>
    ''' Set only by LoadReportControlArrays, together with ctrlPrintSys and rtfEdit from frmReport.
    ''' </summary>
    Friend ctrlPrintLink As DevExpress.XtraPrinting.PrintableComponentLink
    Friend ctrlPrintSys As DevExpress.XtraPrinting.PrintingSystem
    Friend rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend rtfSummary As RichTextBox
    ''' <summary>
    ''' The pattern, publication and project loaders set all four photo fields. The fabric, notion,
    ''' embroidery and equipment loaders set only picPhoto1 and picPhoto2, so after one of those
    ''' runs, picPhoto3 and picPhoto4 still refer to whichever form last set them.
    ''' </summary>
    Friend picPhoto1 As PictureBox, picPhoto2 As PictureBox
    Friend picPhoto3 As PictureBox, picPhoto4 As PictureBox
    Friend cboHStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboVStretch As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboConstruction As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboSpreadType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboDirection As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboNotionType As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' In VB a bound of (10) declares 11 elements, indexes 0 to 10.
    ''' </summary>
    Friend cboLengthColor(10) As DevExpress.XtraEditors.ColorEdit, cboWidthColor(10) As DevExpress.XtraEditors.ColorEdit
    ''' <summary>
    ''' Filled at indexes 0 to 9 by the fabric, notion and embroidery loaders, each overwriting the
    ''' others; index 10 is never assigned here and stays Nothing, so loops over these slots should
    ''' stop at 9.
    ''' </summary>
    Friend picColors(10) As PictureBox
    ''' <summary>
    ''' Filled only by LoadColorArrays. cboColor, txtColorCodes and txtColorNames are parallel: the
    ''' same index refers to the same numbered row on frmColors, e.g. index 3 holds cboColor3,
    ''' txtCode3 and txtName3.
    ''' </summary>
    Friend cboColor(10) As DevExpress.XtraEditors.ColorEdit
    Friend txtColorCodes(10) As FocusedTextBox.FocusedTextBox
    Friend txtColorNames(10) As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Shared by the fabric, notion, pattern, publication, embroidery and equipment loaders, so it
    ''' refers to the vendor list of the form loaded most recently.
    ''' </summary>
    Friend cboVendors As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboUnits As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboDarts(6) As DevExpress.XtraEditors.ComboBoxEdit
    Friend lstTemplates As DevExpress.XtraEditors.ListBoxControl
    Friend cboSizeRange As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboGarmentType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend cboSeasons As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboAuthors As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPublishers As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboSubjects As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboFabric1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboFabric2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPattern As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboFormat As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Set by each item-form loader except LoadSourceArrays, and by no Views loader. After a Views
    ''' loader runs, it still points at the last item form loaded.
    ''' </summary>
    Friend cboShowView As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' The generic cboShow* fields are written both by item-form loaders and by their matching
    ''' Views loaders. For example, LoadFabricArrays followed by LoadNotionViewsArrays leaves
    ''' cboShowConstruction and cboShowColorFamily on frmNotionViews, while cboShowView stays on
    ''' frmFabrics.
    ''' </summary>
    Friend cboShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowAuthor As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowPublisher As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowFormat As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboShowConstruction As DevExpress.XtraEditors.ComboBoxEdit
    'Embroidery Views
    Friend cboEMBShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboEMBShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboEMBShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    'Equipment Views
    Friend cboEQUShowType As DevExpress.XtraEditors.ComboBoxEdit
    'Fabric Views
    Friend cboFABShowConstruction As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboFABShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    'Notion Views
    Friend cboNOTShowConstruction As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboNOTShowType As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboNOTShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    'Pattern Views
    Friend cboPATShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPATShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPATShowBodyType As DevExpress.XtraEditors.ComboBoxEdit
    'Project Views
    Friend cboPRJShowType As DevExpress.XtraEditors.ComboBoxEdit
    'Publication Views
    Friend cboPUBShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPUBShowAuthor As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPUBShowPublisher As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPUBShowSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend cboPUBShowFormat As DevExpress.XtraEditors.ComboBoxEdit
    Friend optBodySide(3) As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' txtColors is set by the fabric, notion and embroidery loaders, in step with picColors.
    ''' </summary>
    Friend txtDate As FocusedTextBox.FocusedTextBox
    Friend txtColors As FocusedTextBox.FocusedTextBox
    Friend txtStyleNum As FocusedTextBox.FocusedTextBox, txtStyleName As FocusedTextBox.FocusedTextBox
    Friend chkStyleActive As DevExpress.XtraEditors.CheckEdit, chkShowAllStyles As DevExpress.XtraEditors.CheckEdit
    Friend txtDescription As FocusedTextBox.FocusedTextBox
    Friend txtNumColors As FocusedTextBox.FocusedTextBox
    ''' <summary>
    ''' Each tree view field is set by exactly one loader, so unlike the shared fields it is not
    ''' repointed when another form is loaded.
    ''' </summary>
    Friend tvNotions As TreeView, tvMaterials As TreeView
    Friend lvwStyles As ListView, tvPatterns As TreeView, tvHelpItems As TreeView
    Friend tvPublications As TreeView, tvEmbroidery As TreeView
    Friend tvEquipment As TreeView, tvProjects As TreeView
    ''' <summary>
    ''' webPrint is set by every item loader and by LoadSourceArrays, so printing code reaches
    ''' whichever form was loaded last.
    ''' </summary>
    Friend tvIndex As TreeView, webIndex As WebBrowser, webPrint As WebBrowser

    ''' <summary>
    ''' Naming a form by its class uses the VB default instance, which is created on first access.
    ''' Calling a loader can therefore create that form if it does not exist yet.
    ''' </summary>
    Friend Sub LoadHelpControlArrays()
        tvIndex = frmHelp.tvIndex
        webIndex = frmHelp.webIndex
    End Sub
    ''' <summary>
    ''' Binds the rich edit control and the DevExpress printing link and system of frmReport, so
    ''' report code can edit and print through module names.
    ''' </summary>
    Friend Sub LoadReportControlArrays()
        rtfEdit = frmReport.rtfEdit
        ctrlPrintLink = frmReport.PrintableComponentLink1
        ctrlPrintSys = frmReport.PrintingSystem1
    End Sub
    ''' <summary>
    ''' Uses only the prefixed gallery fields, so it changes none of the generic cboShow* references
    ''' held for other forms.
    ''' </summary>
    Friend Sub LoadGalleryViewsArrays()
        cboEMBShowCategory = frmGallery.cboEMBShowCategory
        cboEMBShowCompany = frmGallery.cboEMBShowCompany
        cboEMBShowColorFamily = frmGallery.cboEMBShowColorFamily
        cboEQUShowType = frmGallery.cboEQUShowType
        cboFABShowConstruction = frmGallery.cboFABShowConstruction
        cboFABShowColorFamily = frmGallery.cboFABShowColorFamily
        cboNOTShowConstruction = frmGallery.cboNOTShowConstruction
        cboNOTShowType = frmGallery.cboNOTShowType
        cboNOTShowColorFamily = frmGallery.cboNOTShowColorFamily
        cboPATShowCompany = frmGallery.cboPATShowCompany
        cboPATShowCategory = frmGallery.cboPATShowCategory
        cboPATShowBodyType = frmGallery.cboPATShowBodyType
        cboPRJShowType = frmGallery.cboPRJShowType
        cboPUBShowCategory = frmGallery.cboPUBShowCategory
        ' The form's control is named cboPUBShowAuthors (plural), while the module field is
        ' singular.
        cboPUBShowAuthor = frmGallery.cboPUBShowAuthors
        cboPUBShowPublisher = frmGallery.cboPUBShowPublisher
        cboPUBShowSubject = frmGallery.cboPUBShowSubject
        cboPUBShowFormat = frmGallery.cboPUBShowFormat
    End Sub
    ''' <summary>
    ''' Maps each numbered control to the array index equal to its suffix, for rows 0 through 9.
    ''' </summary>
    Friend Sub LoadColorArrays()
        cboColor(0) = frmColors.cboColor0 : cboColor(1) = frmColors.cboColor1 : cboColor(2) = frmColors.cboColor2
        cboColor(3) = frmColors.cboColor3 : cboColor(4) = frmColors.cboColor4 : cboColor(5) = frmColors.cboColor5
        cboColor(6) = frmColors.cboColor6 : cboColor(7) = frmColors.cboColor7 : cboColor(8) = frmColors.cboColor8
        cboColor(9) = frmColors.cboColor9
        txtColorCodes(0) = frmColors.txtCode0 : txtColorCodes(1) = frmColors.txtCode1 : txtColorCodes(2) = frmColors.txtCode2
        txtColorCodes(3) = frmColors.txtCode3 : txtColorCodes(4) = frmColors.txtCode4 : txtColorCodes(5) = frmColors.txtCode5
        txtColorCodes(6) = frmColors.txtCode6 : txtColorCodes(7) = frmColors.txtCode7 : txtColorCodes(8) = frmColors.txtCode8
        txtColorCodes(9) = frmColors.txtCode9
        txtColorNames(0) = frmColors.txtName0 : txtColorNames(1) = frmColors.txtName1 : txtColorNames(2) = frmColors.txtName2
        txtColorNames(3) = frmColors.txtName3 : txtColorNames(4) = frmColors.txtName4 : txtColorNames(5) = frmColors.txtName5
        txtColorNames(6) = frmColors.txtName6 : txtColorNames(7) = frmColors.txtName7 : txtColorNames(8) = frmColors.txtName8
        txtColorNames(9) = frmColors.txtName9
    End Sub
    ''' <summary>
    ''' Sets only two filters. cboShowType, cboShowCompany and the other generic filters keep
    ''' whatever a previous loader assigned.
    ''' </summary>
    Friend Sub LoadFabricViewsArrays()
        cboShowConstruction = frmFabricViews.cboShowConstruction
        cboShowColorFamily = frmFabricViews.cboShowColorFamily
    End Sub
    ''' <summary>
    ''' Wires the fabric editor's controls, including both stretch combos, the ten color swatches
    ''' and the shared filter and view combos.
    ''' </summary>
    Friend Sub LoadFabricArrays()
        tvMaterials = frmFabrics.tvMaterials
        webPrint = frmFabrics.webPrint
        picPhoto1 = frmFabrics.picPhoto1
        picPhoto2 = frmFabrics.picPhoto2
        cboHStretch = frmFabrics.cboHStretch
        cboVStretch = frmFabrics.cboVStretch
        cboUnits = frmFabrics.cboUnits
        cboShowView = frmFabrics.cboShowView
        cboShowConstruction = frmFabrics.cboShowConstruction
        cboShowColorFamily = frmFabrics.cboShowColorFamily
        cboVendors = frmFabrics.cboVendors
        cboConstruction = frmFabrics.cboConstruction
        cboDirection = frmFabrics.cboDirection
        cboSpreadType = frmFabrics.cboSpreadType
        cboColorFamily = frmFabrics.cboColorFamily
        picColors(0) = frmFabrics.picColor0 : picColors(1) = frmFabrics.picColor1
        picColors(2) = frmFabrics.picColor2 : picColors(3) = frmFabrics.picColor3
        picColors(4) = frmFabrics.picColor4 : picColors(5) = frmFabrics.picColor5
        picColors(6) = frmFabrics.picColor6 : picColors(7) = frmFabrics.picColor7
        picColors(8) = frmFabrics.picColor8 : picColors(9) = frmFabrics.picColor9
        txtColors = frmFabrics.txtColors
    End Sub
    ''' <summary>
    ''' frmNotionViews names its combos cboShowNConstruction and cboShowNType. They are stored under
    ''' the generic names, so code reading cboShowConstruction or cboShowType sees the notion
    ''' controls after this call.
    ''' </summary>
    Friend Sub LoadNotionViewsArrays()
        cboShowConstruction = frmNotionViews.cboShowNConstruction
        cboShowType = frmNotionViews.cboShowNType
        cboShowColorFamily = frmNotionViews.cboShowColorFamily
    End Sub
    ''' <summary>
    ''' Besides the generic fields, fills the ten color swatches and txtColors from frmNotions,
    ''' replacing any fabric or embroidery swatches.
    ''' </summary>
    Friend Sub LoadNotionsArrays()
        tvNotions = frmNotions.tvNotions
        webPrint = frmNotions.webPrint
        picPhoto1 = frmNotions.picPhoto1
        picPhoto2 = frmNotions.picPhoto2
        cboUnits = frmNotions.cboUnits
        cboShowView = frmNotions.cboShowView
        cboShowConstruction = frmNotions.cboShowNConstruction
        cboShowType = frmNotions.cboShowNType
        cboShowColorFamily = frmNotions.cboShowColorFamily
        cboConstruction = frmNotions.cboConstruction
        ' frmNotions.cboType goes into cboNotionType, not cboType, so equipment or project code
        ' that reads cboType is not repointed by this loader.
        cboNotionType = frmNotions.cboType
        cboVendors = frmNotions.cboVendors
        cboColorFamily = frmNotions.cboColorFamily
        picColors(0) = frmNotions.picColor0 : picColors(1) = frmNotions.picColor1
        picColors(2) = frmNotions.picColor2 : picColors(3) = frmNotions.picColor3
        picColors(4) = frmNotions.picColor4 : picColors(5) = frmNotions.picColor5
        picColors(6) = frmNotions.picColor6 : picColors(7) = frmNotions.picColor7
        picColors(8) = frmNotions.picColor8 : picColors(9) = frmNotions.picColor9
        txtColors = frmNotions.txtColors
    End Sub
    ''' <summary>
    ''' Sets the company, category and body type filters from frmPatternViews.
    ''' </summary>
    Friend Sub LoadPatternViewsArrays()
        cboShowCompany = frmPatternViews.cboShowCompany
        cboShowCategory = frmPatternViews.cboShowCategory
        cboShowBodyType = frmPatternViews.cboShowBodyType
    End Sub
    ''' <summary>
    ''' Sets all four photo fields and the pattern-specific combos. Colors are not touched, so
    ''' picColors keeps its previous form's swatches.
    ''' </summary>
    Friend Sub LoadPatternArrays()
        tvPatterns = frmPatterns.tvPatterns
        webPrint = frmPatterns.webPrint
        picPhoto1 = frmPatterns.picPhoto1 : picPhoto2 = frmPatterns.picPhoto2
        picPhoto3 = frmPatterns.picPhoto3 : picPhoto4 = frmPatterns.picPhoto4
        cboShowView = frmPatterns.cboShowView
        cboShowCompany = frmPatterns.cboShowCompany : cboShowCategory = frmPatterns.cboShowCategory
        cboShowBodyType = frmPatterns.cboShowBodyType
        cboVendors = frmPatterns.cboVendors : cboCategory = frmPatterns.cboCategory
        cboCompany = frmPatterns.cboCompany : cboBodyType = frmPatterns.cboBodyType
    End Sub
    ''' <summary>
    ''' frmPublicationViews.cboShowAuthors is stored in the singular cboShowAuthor field.
    ''' </summary>
    Friend Sub LoadPublicationViewsArrays()
        cboShowCategory = frmPublicationViews.cboShowCategory
        cboShowAuthor = frmPublicationViews.cboShowAuthors
        cboShowPublisher = frmPublicationViews.cboShowPublisher
        cboShowSubject = frmPublicationViews.cboShowSubject
        cboShowFormat = frmPublicationViews.cboShowFormat
    End Sub
    ''' <summary>
    ''' Sets the publication tree, four photos, the author, publisher, subject and format editors,
    ''' and the matching filter combos.
    ''' </summary>
    Friend Sub LoadPublicationArrays()
        tvPublications = frmPublications.tvPublications
        webPrint = frmPublications.webPrint
        picPhoto1 = frmPublications.picPhoto1 : picPhoto2 = frmPublications.picPhoto2
        picPhoto3 = frmPublications.picPhoto3 : picPhoto4 = frmPublications.picPhoto4
        cboVendors = frmPublications.cboVendors : cboCategory = frmPublications.cboCategory
        ' The form's singular cboAuthor and cboPublisher go into the plural module fields
        ' cboAuthors and cboPublishers.
        cboAuthors = frmPublications.cboAuthor : cboPublishers = frmPublications.cboPublisher
        cboSubjects = frmPublications.cboSubject : cboFormat = frmPublications.cboFormat
        cboShowView = frmPublications.cboShowView
        cboShowCategory = frmPublications.cboShowCategory : cboShowAuthor = frmPublications.cboShowAuthors
        cboShowPublisher = frmPublications.cboShowPublisher : cboShowSubject = frmPublications.cboShowSubject
        cboShowFormat = frmPublications.cboShowFormat
    End Sub
    ''' <summary>
    ''' Sets the category, company and color family filters from frmEmbroideryViews.
    ''' </summary>
    Friend Sub LoadEmbroideryViewsArrays()
        cboShowCategory = frmEmbroideryViews.cboShowCategory
        cboShowCompany = frmEmbroideryViews.cboShowCompany
        cboShowColorFamily = frmEmbroideryViews.cboShowColorFamily
    End Sub
    ''' <summary>
    ''' Fills the ten color swatches and txtColors from frmEmbroidery, replacing those of a
    ''' previously loaded fabric or notion form.
    ''' </summary>
    Friend Sub LoadEmbroideryArrays()
        tvEmbroidery = frmEmbroidery.tvEmbroidery
        webPrint = frmEmbroidery.webPrint
        picPhoto1 = frmEmbroidery.picPhoto1 : picPhoto2 = frmEmbroidery.picPhoto2
        cboVendors = frmEmbroidery.cboVendors : cboColorFamily = frmEmbroidery.cboColorFamily
        cboCategory = frmEmbroidery.cboCategory : cboCompany = frmEmbroidery.cboCompany
        cboShowCategory = frmEmbroidery.cboShowCategory : cboShowCompany = frmEmbroidery.cboShowCompany
        cboShowColorFamily = frmEmbroidery.cboShowColorFamily
        picColors(0) = frmEmbroidery.picColor0 : picColors(1) = frmEmbroidery.picColor1
        picColors(2) = frmEmbroidery.picColor2 : picColors(3) = frmEmbroidery.picColor3
        picColors(4) = frmEmbroidery.picColor4 : picColors(5) = frmEmbroidery.picColor5
        picColors(6) = frmEmbroidery.picColor6 : picColors(7) = frmEmbroidery.picColor7
        picColors(8) = frmEmbroidery.picColor8 : picColors(9) = frmEmbroidery.picColor9
        txtColors = frmEmbroidery.txtColors
    End Sub
    ''' <summary>
    ''' Sets only cboShowType, the same generic field used by the notion and project loaders.
    ''' </summary>
    Friend Sub LoadEquipmentViewsArrays()
        cboShowType = frmEquipmentViews.cboShowType
    End Sub
    ''' <summary>
    ''' Shares cboType with LoadProjectArrays, so after this call it points to frmEquipment's type
    ''' combo.
    ''' </summary>
    Friend Sub LoadEquipmentArrays()
        tvEquipment = frmEquipment.tvEquipment
        webPrint = frmEquipment.webPrint
        picPhoto1 = frmEquipment.picPhoto1 : picPhoto2 = frmEquipment.picPhoto2
        cboShowView = frmEquipment.cboShowView : cboShowType = frmEquipment.cboShowType
        cboVendors = frmEquipment.cboVendors : cboType = frmEquipment.cboType
        cboShowType = frmEquipment.cboShowType
    End Sub
    ''' <summary>
    ''' Points cboShowType at frmProjectViews, replacing the equipment or notion combo previously
    ''' held there.
    ''' </summary>
    Friend Sub LoadProjectViewsArrays()
        cboShowType = frmProjectViews.cboShowType
    End Sub
    ''' <summary>
    ''' Sets four photos, the project type combo and the fabric and pattern pickers of frmProjects.
    ''' </summary>
    Friend Sub LoadProjectArrays()
        tvProjects = frmProjects.tvProjects
        webPrint = frmProjects.webPrint
        cboShowView = frmProjects.cboShowView
        cboShowType = frmProjects.cboShowType : cboType = frmProjects.cboType
        picPhoto1 = frmProjects.picPhoto1 : picPhoto2 = frmProjects.picPhoto2
        picPhoto3 = frmProjects.picPhoto3 : picPhoto4 = frmProjects.picPhoto4
        cboFabric1 = frmProjects.cboFabric1 : cboFabric2 = frmProjects.cboFabric2
        cboPattern = frmProjects.cboPattern
    End Sub
    ''' <summary>
    ''' Repoints only webPrint at frmVendors. Every other shared field keeps the controls of the
    ''' form loaded before.
    ''' </summary>
    Friend Sub LoadSourceArrays()
        webPrint = frmVendors.webPrint
    End Sub

End Module
