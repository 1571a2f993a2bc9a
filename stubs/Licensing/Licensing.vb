' Stand-in for the licensing library (namespace com.softwarekey.Client.Compatibility.ProtectionPLUS4):
' only the members this program calls. It always refuses: no trigger code validates, no web form
' succeeds (there is no licensing server), and the 128-bit string cipher is not there, so no stored
' licence record can ever be read back as valid. The program therefore stays in evaluation mode.
Namespace com.softwarekey.Client.Compatibility.ProtectionPLUS4

    Public NotInheritable Class PLUS4Methods
        Private Shared ReadOnly oRandom As New Random()

        ''' <summary>A new session (System ID) number for an activation request.</summary>
        Public Shared Function GenerateUserCode1Value() As Integer
            Return oRandom.Next(100000, 999999)
        End Function

        ''' <summary>A number derived from the computer's name (Computer ID).</summary>
        Public Shared Function GenerateUserCode2Value(ByVal sComputerName As String) As Integer
            Dim iCode As Integer = 17
            For Each c As Char In sComputerName
                iCode = (iCode * 31 + AscW(c)) And &HFFFFF
            Next
            Return iCode + 1
        End Function

        ''' <summary>Always False: the stand-in validates no code; iResult is left 0.</summary>
        Public Shared Function ValidateTriggerCode(ByVal iTriggerCode As Integer, ByVal iFeatureID As Integer, ByVal iSessionCode As Integer,
                ByVal iCompNo As Integer, ByVal iProcessCodes As Integer, ByRef iRC As Integer, ByRef iResult As Integer, ByRef iHookValue As Integer) As Boolean
            iResult = 0
            Return False
        End Function
    End Class

    ''' <summary>A web form of the licensing server. CallWebForm always fails: no server answers.</summary>
    Public MustInherit Class WebForm
        ' Error code the program reads as "unable to connect to the server".
        Private Const SERVER_UNREACHABLE As Integer = 9105
        Public Property LicenseID As Integer
        Public Property Password As String = ""
        Public Property AutomationClientErrorCode As Integer
        Public ReadOnly Property Url As String

        Protected Sub New(ByVal sUrl As String)
            Url = sUrl
        End Sub

        Public Function CallWebForm() As Boolean
            AutomationClientErrorCode = SERVER_UNREACHABLE
            Return False
        End Function
    End Class

    Public Class GetLicenseStatus
        Inherits WebForm
        Public Property Status As String = ""
        Public Sub New(ByVal sUrl As String)
            MyBase.New(sUrl)
        End Sub
    End Class

    Public Class GetTcData
        Inherits WebForm
        Public Property UserCode1 As Integer
        Public Property UserCode2 As Integer
        Public Property ActivationCode1 As Integer
        Public Property ActivationCode2 As Integer
        Public Property LicenseUpdate As String = ""
        Public Sub New(ByVal sUrl As String)
            MyBase.New(sUrl)
        End Sub
    End Class

    Public Class PostRegData
        Inherits WebForm
        Public Property LastName As String = ""
        Public Property Phone As String = ""
        Public Property Email As String = ""
        Public Sub New(ByVal sUrl As String)
            MyBase.New(sUrl)
        End Sub
    End Class

    ''' <summary>
    ''' The library's string cipher is not part of the stand-in: both calls give "0", which the
    ''' program treats as an empty field, so no record ever decrypts to a valid licence.
    ''' </summary>
    Public Module StringEncryption
        Public Function EncryptString128Bit(ByVal sText As String, ByVal sKey As String) As String
            Return "0"
        End Function

        Public Function DecryptString128Bit(ByVal sText As String, ByVal sKey As String) As String
            Return "0"
        End Function
    End Module

End Namespace
