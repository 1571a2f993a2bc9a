' Declares the record shapes the program keeps in memory, plus one module-level instance of each.
' The record structures (books, embroidery, equipment, notions, patterns, projects, materials,
' vendors) store their descriptive values as String, and most of them also carry Active and
' Upgraded flags. Each record except the vendor has a paired Settings structure with a Boolean
' named after most of the record's fields, together with ReportWidth and Borders. Other structures
' hold global program settings, color lists, display size, image transforms, notes and view
' filters. There are no methods, so nothing here validates or fills in a field; the udt fields at
' the bottom are plain shared storage.
#Region "Structures"
''' <summary>
''' A VB Module is implicitly shared, so its fields exist once for the whole process. Because they
''' are Friend, any code in the same assembly can reach them without qualification.
''' </summary>
Module modStructures


    ''' <summary>
    ''' Every descriptive field is a String, including Cost and PubDate, so assigning a value such
    ''' as "12.50" performs no numeric or date check. A field that is never assigned stays Nothing
    ''' rather than holding text.
    ''' </summary>
    Friend Structure NewBook
        Friend Active As Boolean
        Friend Name As String
        Friend Name2 As String
        Friend Authors As String
        Friend Publisher As String
        Friend PubDate As String
        Friend Cost As String
        Friend Storage As String
        Friend Loaned As String
        Friend Category As String
        Friend Notes As String
        Friend Source As String
        Friend Subject As String
        Friend ISBN As String
        Friend Description As String
        Friend Format As String
        ''' <summary>
        ''' The four image slots are separate fields rather than an array, so code handling the Nth
        ''' image must name Image1 to Image4 explicitly.
        ''' </summary>
        Friend Image1 As String
        Friend Image2 As String
        Friend Image3 As String
        Friend Image4 As String
        ''' <summary>
        ''' Upgraded has no matching flag in NewBookSettings. Like Active, it is False when the
        ''' structure is first created.
        ''' </summary>
        Friend Upgraded As Boolean
    End Structure

    ''' <summary>
    ''' Holds one Boolean for each NewBook field name except Upgraded, plus its own Active, a
    ''' ReportWidth kept as text, and Borders. All Booleans start False, so a freshly declared value
    ''' has every flag off until it is set.
    ''' </summary>
    Friend Structure NewBookSettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Name As Boolean
        Friend Name2 As Boolean
        Friend Authors As Boolean
        Friend Publisher As Boolean
        Friend PubDate As Boolean
        Friend Cost As Boolean
        Friend Storage As Boolean
        Friend Loaned As Boolean
        Friend Category As Boolean
        Friend Notes As Boolean
        Friend Source As Boolean
        Friend Subject As Boolean
        Friend ISBN As Boolean
        Friend Description As Boolean
        Friend Format As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
        Friend Image3 As Boolean
        Friend Image4 As Boolean
    End Structure
    ''' <summary>
    ''' Copying a NewColor copies the array references, not the arrays themselves, so both copies
    ''' share and see the same elements.
    ''' </summary>
    Friend Structure NewColor
        Friend Name As String
        ''' <summary>
        ''' Nothing in the structure ties NumColors to the lengths of the three arrays or ties those
        ''' lengths to each other, so each must be kept in step by whatever assigns them.
        ''' </summary>
        Friend NumColors As Integer
        Friend Color() As Drawing.Color
        Friend ColorCode() As String
        Friend ColorName() As String
    End Structure
    Friend Structure NewDisplayRes
        Friend Width As Integer
        Friend Height As Integer
    End Structure
    ''' <summary>
    ''' As in NewBook, every descriptive field is text. ColorName and ColorFamily are separate
    ''' strings, and only ColorFamily has a same-named flag in NewEmbroiderySettings.
    ''' </summary>
    Friend Structure NewEmbroidery
        Friend Active As Boolean
        Friend Name As String
        Friend Category As String
        Friend Artist As String
        Friend Company As String
        Friend Description As String
        Friend Colors As String
        Friend Dimensions As String
        Friend StitchCount As String
        Friend ColorStops As String
        Friend Formats As String
        Friend Source As String
        Friend Price As String
        Friend Image1 As String
        Friend Image2 As String
        Friend Notes As String
        Friend ColorName As String
        Friend ColorFamily As String
        Friend Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' The flags follow the NewEmbroidery field names except ColorName and Upgraded. ColorPalette,
    ''' declared last, has no same-named field in NewEmbroidery.
    ''' </summary>
    Friend Structure NewEmbroiderySettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Name As Boolean
        Friend Category As Boolean
        Friend ColorFamily As Boolean
        Friend Artist As Boolean
        Friend Company As Boolean
        Friend Description As Boolean
        Friend Colors As Boolean
        Friend Dimensions As Boolean
        Friend StitchCount As Boolean
        Friend ColorStops As Boolean
        Friend Formats As Boolean
        Friend Source As Boolean
        Friend Price As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
        Friend Notes As Boolean
        Friend ColorPalette As Boolean
    End Structure
    ''' <summary>
    ''' Quantity, QtyLeft, Price and DatePurchased are text as well, so the structure accepts any
    ''' value, such as "10" or "ten", without complaint.
    ''' </summary>
    Friend Structure NewEquipInfo
        Friend Active As Boolean
        Friend Name As String
        Friend Storage As String
        Friend Type As String
        Friend Mfg As String
        Friend Model As String
        Friend Serial As String
        Friend Warranty As String
        Friend Description As String
        Friend Dimensions As String
        Friend Accessories As String
        Friend Source As String
        Friend Price As String
        Friend Quantity As String
        Friend QtyLeft As String
        Friend DatePurchased As String
        Friend Image1 As String
        Friend Image2 As String
        Friend Notes As String
        Friend Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Has a flag for every NewEquipInfo field except Upgraded, in the same order as the record,
    ''' alongside Active, ReportWidth and Borders.
    ''' </summary>
    Friend Structure NewEquipInfoSettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Name As Boolean
        Friend Storage As Boolean
        Friend Type As Boolean
        Friend Mfg As Boolean
        Friend Model As Boolean
        Friend Serial As Boolean
        Friend Warranty As Boolean
        Friend Description As Boolean
        Friend Dimensions As Boolean
        Friend Accessories As Boolean
        Friend Source As Boolean
        Friend Price As Boolean
        Friend Quantity As Boolean
        Friend QtyLeft As Boolean
        Friend DatePurchased As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
        Friend Notes As Boolean
    End Structure

    ''' <summary>
    ''' Members are declared both Public and Friend, but because the structure itself is Friend,
    ''' none of them is reachable outside the assembly.
    ''' </summary>
    Friend Structure NewGlobalSetting
        Public Program As String
        Public SkinName As String
        Public ProgramTitle As String
        ''' <summary>
        ''' LicenseID and ComputerID are Integers, so they start at 0, while the String settings
        ''' start as Nothing.
        ''' </summary>
        Public LicenseID As Integer
        Public LicensePW As String
        Public Name As String
        Public Telephone As String
        Public Email As String
        Public SessionCode As String
        Public ComputerID As Integer
        Public GetStartedTab As String
        ''' <summary>
        ''' iUnits, dUnits, sUnits, RoundUnits and sUnitsAbr are five separate members of different
        ''' types. Nothing in the structure keeps them consistent, so each one must be assigned on
        ''' its own.
        ''' </summary>
        Public iUnits As Integer
        Public dUnits As Double
        Public sUnits As String
        Public RoundUnits As Integer
        Public sUnitsAbr As String
        Public WindowState As Integer
        Public LastOpenPath As String
        Public LastSavePath As String
        Public SaveFiles As Boolean
        Public LastUpdate As String
        Public Borders As Boolean
        Public Upgraded As Boolean
        Public LaunchInstance As Boolean
        ''' <summary>
        ''' Size and Point are value types, so these four start at zero width and height and at the
        ''' origin (0,0) until they are assigned.
        ''' </summary>
        Friend formMainSize As Size
        Friend formMainPt As Point
        Friend formHelpSize As Size
        Friend formHelpPt As Point
    End Structure
    ''' <summary>
    ''' Rotate is a plain Integer with no range enforced, so any value, negatives included, can be
    ''' stored.
    ''' </summary>
    Friend Structure NewImage
        Friend Resize As Boolean
        Friend Rotate As Integer
        Friend FlipH As Boolean
        Friend FlipV As Boolean
    End Structure
    ''' <summary>
    ''' The module instance of this structure is udtFabric. Its Width, Weight, Length and Quantity
    ''' values are text, as in the other records.
    ''' </summary>
    Friend Structure NewMaterial
        Friend Active As Boolean
        Friend Name As String
        Friend Storage As String
        Friend ColorFamily As String
        Friend Construction As String
        Friend Description As String
        Friend Colors As String
        Friend Fibers As String
        Friend Width As String
        Friend Weight As String
        Friend TopSelvage As String
        Friend BottomSelvage As String
        Friend Direction As String
        Friend SpreadType As String
        Friend Length As String
        Friend Size As String
        Friend ColorName As String
        Friend Care As String
        Friend HStretch As String
        Friend VStretch As String
        Friend Source As String
        Friend Price As String
        Friend Quantity As String
        Friend QuantityLeft As String
        Friend Units As String
        Friend DatePurchased As String
        Friend Image1 As String
        Friend Image2 As String
        Friend Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' The flags follow NewMaterial's field names but in a different order. They omit ColorName and
    ''' Upgraded and add ColorPalette, which has no same-named field in the record.
    ''' </summary>
    Friend Structure NewMaterialSettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Name As Boolean
        Friend Storage As Boolean
        Friend Construction As Boolean
        Friend Description As Boolean
        Friend Fibers As Boolean
        Friend Width As Boolean
        Friend Weight As Boolean
        Friend TopSelvage As Boolean
        Friend BottomSelvage As Boolean
        Friend Direction As Boolean
        Friend ColorFamily As Boolean
        Friend SpreadType As Boolean
        Friend Length As Boolean
        Friend Size As Boolean
        Friend Care As Boolean
        Friend HStretch As Boolean
        Friend VStretch As Boolean
        Friend Colors As Boolean
        Friend ColorPalette As Boolean
        Friend Source As Boolean
        Friend Price As Boolean
        Friend Quantity As Boolean
        Friend QuantityLeft As Boolean
        Friend Units As Boolean
        Friend DatePurchased As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
    End Structure
    ''' <summary>
    ''' The ten label and text pairs are spelled out as numbered fields, so Note3 and NoteText3 are
    ''' linked only by their matching numbers. GeneralNotes and CustomNotes sit outside the numbered
    ''' set.
    ''' </summary>
    Friend Structure NewNotes
        Friend Note1 As String
        Friend Note2 As String
        Friend Note3 As String
        Friend Note4 As String
        Friend Note5 As String
        Friend Note6 As String
        Friend Note7 As String
        Friend Note8 As String
        Friend Note9 As String
        Friend Note10 As String
        Friend NoteText1 As String
        Friend NoteText2 As String
        Friend NoteText3 As String
        Friend NoteText4 As String
        Friend NoteText5 As String
        Friend NoteText6 As String
        Friend NoteText7 As String
        Friend NoteText8 As String
        Friend NoteText9 As String
        Friend NoteText10 As String
        Friend GeneralNotes As String
        Friend CustomNotes As Boolean
    End Structure
    ''' <summary>
    ''' Compared with NewMaterial, this layout adds Type and drops the selvage, direction, spread
    ''' and stretch fields. Every value apart from the two flags is still text.
    ''' </summary>
    Friend Structure NewNotion
        Friend Active As Boolean
        Friend Name As String
        Friend Storage As String
        Friend Construction As String
        Friend Type As String
        Friend ColorFamily As String
        Friend Width As String
        Friend Length As String
        Friend Weight As String
        Friend Size As String
        Friend Description As String
        Friend Colors As String
        Friend ColorName As String
        Friend Fibers As String
        Friend Care As String
        Friend Source As String
        Friend Price As String
        Friend Quantity As String
        Friend QuantityLeft As String
        Friend Units As String
        Friend DatePurchased As String
        Friend Image1 As String
        Friend Image2 As String
        Friend Upgraded As Boolean

    End Structure
    ''' <summary>
    ''' As in NewMaterialSettings, there is a ColorPalette flag but no ColorName flag, even though
    ''' NewNotion has a ColorName field.
    ''' </summary>
    Friend Structure NewNotionSettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Name As Boolean
        Friend Storage As Boolean
        Friend Construction As Boolean
        Friend Type As Boolean
        Friend ColorFamily As Boolean
        Friend Width As Boolean
        Friend Length As Boolean
        Friend Weight As Boolean
        Friend Size As Boolean
        Friend Description As Boolean
        Friend Colors As Boolean
        Friend ColorPalette As Boolean
        Friend Fibers As Boolean
        Friend Care As Boolean
        Friend Source As Boolean
        Friend Price As Boolean
        Friend Quantity As Boolean
        Friend QuantityLeft As Boolean
        Friend Units As Boolean
        Friend DatePurchased As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
    End Structure
    ''' <summary>
    ''' Num is a String, so a value such as "0123" keeps its leading zero, and comparisons between
    ''' Num values are string comparisons rather than numeric ones.
    ''' </summary>
    Friend Structure NewPatternInfo
        Friend Active As Boolean
        Friend Num As String
        Friend Name As String
        Friend Company As String
        Friend Category As String
        Friend SizeRange As String
        Friend Storage As String
        Friend Zippers As String
        Friend Buttons As String
        Friend Snaps As String
        Friend Hooks As String
        Friend Fabrics As String
        Friend Notions As String
        ''' <summary>
        ''' Width1/Qty1 and Width2/Qty2 are two fixed pairs. A third pair would need new fields both
        ''' here and in NewPatternInfoSettings.
        ''' </summary>
        Friend Width1 As String
        Friend Qty1 As String
        Friend Width2 As String
        Friend Qty2 As String
        Friend Description As String
        Friend BodyType As String
        Friend Price As String
        Friend Notes As String
        Friend Source As String
        Friend Image1 As String
        Friend Image2 As String
        Friend Image3 As String
        Friend Image4 As String
        Friend Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' Covers every NewPatternInfo field except Upgraded, although Price is declared earlier here
    ''' than in the record.
    ''' </summary>
    Friend Structure NewPatternInfoSettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Num As Boolean
        Friend Name As Boolean
        Friend Company As Boolean
        Friend Category As Boolean
        Friend SizeRange As Boolean
        Friend Price As Boolean
        Friend Storage As Boolean
        Friend Zippers As Boolean
        Friend Buttons As Boolean
        Friend Snaps As Boolean
        Friend Hooks As Boolean
        Friend Fabrics As Boolean
        Friend Notions As Boolean
        Friend Width1 As Boolean
        Friend Qty1 As Boolean
        Friend Width2 As Boolean
        Friend Qty2 As Boolean
        Friend Description As Boolean
        Friend BodyType As Boolean
        Friend Notes As Boolean
        Friend Source As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
        Friend Image3 As Boolean
        Friend Image4 As Boolean
    End Structure
    ''' <summary>
    ''' Start and Finish are Strings, not Date values, so any comparison or ordering between them is
    ''' a string comparison.
    ''' </summary>
    Friend Structure NewProjectInfo
        Friend Active As Boolean
        Friend Name As String
        Friend Type As String
        Friend Start As String
        Friend Finish As String
        Friend Pattern As String
        Friend ProjectSize As String
        Friend Fabric1 As String
        Friend Fabric2 As String
        Friend Color As String
        Friend Inspiration As String
        Friend Description As String
        Friend Embellishment As String
        Friend Cost As String
        Friend Notes As String
        Friend Image1 As String
        Friend Image2 As String
        Friend Image3 As String
        Friend Image4 As String
        Friend Upgraded As Boolean
    End Structure
    ''' <summary>
    ''' One flag for each NewProjectInfo field except Upgraded, declared in the record's order.
    ''' </summary>
    Friend Structure NewProjectInfoSettings
        Friend Active As Boolean
        Friend ReportWidth As String
        Friend Borders As Boolean
        Friend Name As Boolean
        Friend Type As Boolean
        Friend Start As Boolean
        Friend Finish As Boolean
        Friend Pattern As Boolean
        Friend ProjectSize As Boolean
        Friend Fabric1 As Boolean
        Friend Fabric2 As Boolean
        Friend Color As Boolean
        Friend Inspiration As Boolean
        Friend Description As Boolean
        Friend Embellishment As Boolean
        Friend Cost As Boolean
        Friend Notes As Boolean
        Friend Image1 As Boolean
        Friend Image2 As Boolean
        Friend Image3 As Boolean
        Friend Image4 As Boolean
    End Structure
    ''' <summary>
    ''' The Show strings are free text. ShowTo and ShowFrom are Date values that start at
    ''' Date.MinValue, so an unassigned range begins at the earliest representable date.
    ''' </summary>
    Friend Structure NewShowSetting
        Friend ShowView As String
        Friend ShowConstruction As String
        Friend ShowColorFamily As String
        Friend ShowType As String
        Friend ShowCompany As String
        Friend ShowBodyType As String
        Friend ShowCategory As String
        Friend ShowAuthor As String
        Friend ShowPublisher As String
        Friend ShowSubject As String
        Friend ShowFormats As String
        Friend ShowAllVendors As Boolean
        Friend ShowUpdate As Boolean
        Friend TreeExpand As Boolean
        Friend ShowTo As Date
        Friend ShowFrom As Date
    End Structure
    ''' <summary>
    ''' Uses VendorActive in place of Active and has neither an Upgraded flag nor a settings
    ''' counterpart. DateEntered is kept as text.
    ''' </summary>
    Friend Structure NewVendor
        Friend DateEntered As String
        Friend Name As String
        Friend ContactName As String
        Friend Address1 As String
        Friend Address2 As String
        Friend City As String
        Friend Zip As String
        Friend State As String
        Friend Country As String
        Friend Telephone As String
        Friend Fax As String
        Friend Email As String
        Friend URL As String
        Friend Notes As String
        Friend VendorActive As Boolean

    End Structure
    ''' <summary>
    ''' There is one shared instance per structure. Reading one into a local variable copies it, so
    ''' edits to the copy do not reach the module field until it is assigned back, whereas writing
    ''' udtBook.Name directly changes the shared value.
    ''' </summary>
    Friend udtBook As NewBook
    Friend udtEmbroidery As NewEmbroidery
    Friend udtEquipment As NewEquipInfo
    Friend udtNotion As NewNotion
    Friend udtProject As NewProjectInfo
    Friend udtPattern As NewPatternInfo
    Friend udtFabric As NewMaterial
    Friend udtGlobal As NewGlobalSetting
    ''' <summary>
    ''' udtColor is the only instance holding arrays. They remain Nothing until they are sized, so
    ''' indexing them before that throws a NullReferenceException.
    ''' </summary>
    Friend udtColor As NewColor
    Friend udtShow As NewShowSetting
    Friend udtDisplay As NewDisplayRes
    Friend udtVendor As NewVendor
    Friend udtImage As NewImage
    Friend udtNotes As NewNotes
    ''' <summary>
    ''' Every settings instance begins with all flags False and ReportWidth set to Nothing.
    ''' NewVendor has no settings instance.
    ''' </summary>
    Friend udtBookSettings As NewBookSettings
    Friend udtEmbroiderySettings As NewEmbroiderySettings
    Friend udtEquipmentSettings As NewEquipInfoSettings
    Friend udtNotionSettings As NewNotionSettings
    Friend udtProjectSettings As NewProjectInfoSettings
    Friend udtPatternSettings As NewPatternInfoSettings
    Friend udtFabricSettings As NewMaterialSettings
End Module
#End Region
