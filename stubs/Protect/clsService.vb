' Stand-in for the outside licence library Dordania.Application.Protect (class clsService), which is
' not in the tree. It only keeps the codes it is given and makes no key: GetDordaniaProtectCode
' computes no licence code and always gives "", so nothing stored by it can pass a licence check.

''' <summary>
''' The members mdlGlobal.RegOnline and MeasurementsManagment.mnuUnreg_Click call. The codes are
''' kept in the program's settings under RenlaLix\Protect.
''' </summary>
Public Class clsService

    ''' <summary>
    ''' An identifier of this machine, sent to the registration server as PC.
    ''' </summary>
    Public Shared Function GetWindowsSerial() As String
        Return Environment.MachineName
    End Function

    Public Shared Sub SetPresetCodeWord(ByVal CodeWord As String)
        SaveSetting("RenlaLix", "Protect", "PresetCodeWord", CodeWord)
    End Sub

    Public Shared Sub SetProtectCode(ByVal ProtectCode As String)
        SaveSetting("RenlaLix", "Protect", "ProtectCode", ProtectCode)
    End Sub

    ''' <summary>
    ''' Refuses: no licence code is made here, so the result is always empty (unregistered).
    ''' </summary>
    Public Shared Function GetDordaniaProtectCode(ByVal CodeWord As String, ByVal AppType As String) As String
        Return ""
    End Function

End Class
