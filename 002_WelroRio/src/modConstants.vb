''' <summary>
''' Holds shared numeric codes and paths used across the program: ASCII values, message-box kinds
''' and replies, sizing styles and figure groups, garment types, database table ids, drawing layer
''' ids, drawing object type codes, index constants and measurement slot indices. Most are
''' compile-time constants. The border image paths, the marking color and the measurement index at
''' the end are Friend fields that can be reassigned at run time.
''' </summary>
Module modConstants

    'Printable Ascii Characters
    '32 is Space
    'Uppercase letters A-Z > 65-90
    'Lowercase letters a-z > 97 - 122
    'CHR(13)- Carriage Return
    'Chr(10)- Line Feed

    'Common Numeric Constants
    Friend Const aCR As Integer = 13 'Carriage Return
    Friend Const aLF As Integer = 10 'Line Feed
    Friend Const aSPC As Integer = 32 'Space

    'General Use Constants
    Friend Const MsgBoxOk As Integer = 1
    ''' <summary>
    ''' These are box kinds, separate from the reply codes below. The value 2 means YesNo here but
    ''' Yes as a reply, so the two sets must not be mixed.
    ''' </summary>
    Friend Const MsgBoxYesNo As Integer = 2
    Friend Const MsgBoxYesNoCancel As Integer = 3

    ''' <summary>
    ''' Yes is 2 and No is 1, the reverse of what the order of these lines might suggest.
    ''' </summary>
    Friend Const MsgYes As Integer = 2
    Friend Const MsgNo As Integer = 1

    'Sizing Preference Constants
    Friend Const styCustom As Integer = 0
    ''' <summary>
    ''' Sizing styles and figure groups each number 0 to 2, so a value alone does not tell which set
    ''' it belongs to.
    ''' </summary>
    Friend Const styMTF As Integer = 1
    Friend Const styGraded As Integer = 2
    Friend Const figWomen As Integer = 0
    Friend Const figMen As Integer = 1
    Friend Const figChildren As Integer = 2

    'Garment Types
    Friend Const gtBlouse As Integer = 1
    ''' <summary>
    ''' The value 4 is not assigned to any garment type in this list.
    ''' </summary>
    Friend Const gtShirt As Integer = 2
    Friend Const gtDress As Integer = 3
    Friend Const gtJacket As Integer = 5
    Friend Const gtJumpsuit As Integer = 6
    Friend Const gtCoverall As Integer = 7
    Friend Const gtSkirt As Integer = 8
    Friend Const gtPants As Integer = 9
    Friend Const gtBodysuit As Integer = 10
    Friend Const gtLeotard As Integer = 11
    Friend Const gtBra As Integer = 12

    'Database Constant Tables
    Friend Const modBasePatterns As Integer = 1
    ''' <summary>
    ''' Ids for database tables, numbered 1 to 7 in the order declared.
    ''' </summary>
    Friend Const modTags As Integer = 2
    Friend Const modRules As Integer = 3
    Friend Const modNested As Integer = 4
    Friend Const modClients As Integer = 5
    Friend Const modLayouts As Integer = 6
    Friend Const modTechDrawing As Integer = 7

    ''' <summary>
    ''' Members take implicit values from 0 (Fabrics) to 12 (Tools). Inserting a member mid-list
    ''' shifts every later value.
    ''' </summary>
    Friend Enum CurrForm
        Fabrics
        Notions
        Patterns
        Books
        Embroidery
        Equipment
        Projects
        Sources
        Viewer
        Gallery
        Report
        Help
        Tools
    End Enum

#Region "DrawingLayers"
    ''' <summary>
    ''' Layer ids mix Short and Long types. Code that compares a layer id or switches on it gets the
    ''' numbers regardless of type. 12 and 17 are not used here.
    ''' </summary>
    Friend Const lyBoundary As Short = 1
    Friend Const lyTurnPoints As Long = 2
    Friend Const lyCurvePoints As Long = 3
    Friend Const lyNotches As Short = 4
    Friend Const lyGradeRefLine As Short = 5
    Friend Const lyMirrorLine As Short = 6
    Friend Const lyGrainline As Short = 7
    Friend Const lyInternalLine As Short = 8
    Friend Const lyStripeLine As Long = 9
    Friend Const lyPlaidLine As Long = 10
    Friend Const lyInternalCutOut As Short = 11
    Friend Const lyDrillHole As Short = 13
    Friend Const lySewLine As Short = 14
    Friend Const lyText As Short = 15
    Friend Const lySymbols As Short = 16
    Friend Const lyGrid As Short = 18
    Friend Const lyDartLeg As Long = 40
    Friend Const lyStripes As Short = 41
    Friend Const lyAlter As Short = 42
    Friend Const lyClient As Short = 43
    Friend Const lyPoint As Short = 44
    Friend Const lyCircle As Short = 45
    Friend Const lyLayouts As Short = 46
    Friend Const lyRules As Short = 47
    Friend Const lySpecs As Short = 48
    Friend Const lyFoldline As Long = 49

    ''' <summary>
    ''' Kept well clear of the other layer ids in this list.
    ''' </summary>
    Friend Const lyTemp As Short = 100

    ''' <summary>
    ''' The notch shapes take their own block, 80 to 83, apart from the general lyNotches id.
    ''' </summary>
    Friend Const lyTNotch As Long = 80
    Friend Const lyCastleNotch As Long = 81
    Friend Const lyCheckNotch As Long = 82
    Friend Const lyUNotch As Long = 83

#End Region

#Region "SharpDxsObjects"
    ''' <summary>
    ''' Object type codes, listed out of numeric order. Each value must stay distinct for a type
    ''' check to pick one kind.
    ''' </summary>
    Friend Const objArcs As Integer = 8
    Friend Const objCircles As Integer = 3
    Friend Const objParabola As Integer = 102
    Friend Const objLines As Integer = 1
    Friend Const objPoints As Integer = 2
    Friend Const objRectangles As Integer = 4
    Friend Const objText As Integer = 7
    Friend Const objSymbols As Integer = 14
    Friend Const objSpecs As Integer = 103
    Friend Const objKnit As Integer = 126

#End Region

#Region "Table Index Numbers"

    ''' <summary>
    ''' Each constant equals its own number, so XIndex3 is simply 3.
    ''' </summary>
    Friend Const XIndex0 As Integer = 0
    Friend Const XIndex1 As Integer = 1
    Friend Const XIndex2 As Integer = 2
    Friend Const XIndex3 As Integer = 3
    Friend Const XIndex4 As Integer = 4
    Friend Const XIndex5 As Integer = 5

    ''' <summary>
    ''' Measurement slots run 0 to 18 without gaps. Inserting one would move every slot after it.
    ''' </summary>
    Friend Const mChest As Integer = 0
    Friend Const mCb As Integer = 1
    Friend Const mBWidth As Integer = 2
    Friend Const mBSlope As Integer = 3
    Friend Const mNeck As Integer = 4
    Friend Const mWaist As Integer = 5
    Friend Const mHip As Integer = 6
    Friend Const mCrotchLength As Integer = 7
    Friend Const mHeight As Integer = 8
    Friend Const mShWrist As Integer = 9
    Friend Const mBicep As Integer = 10
    Friend Const mBraSize As Integer = 11
    Friend Const mBustDepth As Integer = 12
    Friend Const mBustPt As Integer = 13
    Friend Const mBustRadius As Integer = 14
    Friend Const mBraBust As Integer = 15
    Friend Const mBraBustPt As Integer = 16
    Friend Const mBustMound As Integer = 17
    Friend Const mBustCurve As Integer = 18


#End Region

    'Color Constants for Cloth Palette
    Friend sBlueBorderLg As String = gsSystemPath & "/Contents/HTML/Images/grdBlueLg.png"
    Friend sRedBorderLg As String = gsSystemPath & "/Contents/HTML/Images/grdRedLg.png"
    Friend sGreenBorderLg As String = gsSystemPath & "/Contents/HTML/Images/grdGreenLg.png"
    Friend sGoldBorderLg As String = gsSystemPath & "/Contents/HTML/Images/grdGoldLg.png"
    Friend sGrayBorderLg As String = gsSystemPath & "/Contents/HTML/Images/grdGrayLg.png"
    Friend sBlueBorder As String = gsSystemPath & "/Contents/HTML/Images/grdBlue.png"
    Friend sRedBorder As String = gsSystemPath & "/Contents/HTML/Images/grdRed.png"
    Friend sGreenBorder As String = gsSystemPath & "/Contents/HTML/Images/grdGreen.png"
    Friend sGoldBorder As String = gsSystemPath & "/Contents/HTML/Images/grdGold.png"
    Friend sGrayBorder As String = gsSystemPath & "/Contents/HTML/Images/grdGray.png"

    ''' <summary>
    ''' A mutable field, not a constant, so any code can reassign the marking color for the rest of
    ''' the session.
    ''' </summary>
    Friend colMarking As Color = Color.Black
    Friend giMeasIndex As Integer = 0

End Module
