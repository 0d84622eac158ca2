' The focuser driver that a host program creates by its ProgId. It holds the settings that SetupDialogForm
' shows and edits, reads them from the ASCOM profile when it is created and writes them back when the
' dialog returns OK.
Imports ASCOM.Utilities

''' <summary>
''' CreateObject in the host and in the tests finds this class by this ProgId, so the string there
''' and here must stay the same.
''' </summary>
<System.Runtime.InteropServices.ProgId("ASCOM.MHPCompact.Focuser")> _
Public Class Focuser

    ''' <summary>
    ''' Names the profile entry; with DeviceType Focuser, Profile keeps it in
    ''' ~/.ascom/Focuser/ASCOM.MHPCompact.Focuser.txt, the file the tests read and delete.
    ''' </summary>
    Friend Shared driverID As String = "ASCOM.MHPCompact.Focuser"

    ' The stored settings, with their defaults
    Friend Shared startSpecific As Boolean = False
    ''' <summary>
    ''' Shared, so every instance in the process sees one set of values, and each new instance
    ''' overwrites them from the profile.
    ''' </summary>
    Friend Shared specificPosition As Integer = 0
    Friend Shared backlashEnabled As Boolean = False
    Friend Shared backlashAmount As Integer = 0
    Friend Shared focuserSpeed As Integer = 0
    Friend Shared reverseDirection As Boolean = False
    Friend Shared stepSize As Integer = 0
    Friend Shared minPosition As Integer = 0
    Friend Shared maxPosition As Integer = 0
    Friend Shared rdf As Integer = 0

    ''' <summary>
    ''' Reading here means each CreateObject starts from what was last written, which is how a
    ''' second opening of the dialog shows what the first one saved.
    ''' </summary>
    Public Sub New()
        ReadProfile()
    End Sub

    Public Sub SetupDialog()
        Using F As New SetupDialogForm()
            ' Only OK writes; Cancel, or a dialog closed any other way, leaves the profile as it
            ' was. Using disposes the form once ShowDialog returns.
            If F.ShowDialog() = DialogResult.OK Then WriteProfile()
        End Using
    End Sub

    Private Sub ReadProfile()
        Dim driverProfile As New Profile With {.DeviceType = "Focuser"}
        ' The current value goes in through CStr as the default, so a name not yet stored keeps
        ' it; CBool and CInt throw InvalidCastException on stored text they cannot convert.
        startSpecific = CBool(driverProfile.GetValue(driverID, "StartSpecific", String.Empty, CStr(startSpecific)))
        specificPosition = CInt(driverProfile.GetValue(driverID, "SpecificPosition", String.Empty, CStr(specificPosition)))
        backlashEnabled = CBool(driverProfile.GetValue(driverID, "BacklashEnabled", String.Empty, CStr(backlashEnabled)))
        backlashAmount = CInt(driverProfile.GetValue(driverID, "BacklashAmount", String.Empty, CStr(backlashAmount)))
        focuserSpeed = CInt(driverProfile.GetValue(driverID, "FocuserSpeed", String.Empty, CStr(focuserSpeed)))
        reverseDirection = CBool(driverProfile.GetValue(driverID, "ReverseDirection", String.Empty, CStr(reverseDirection)))
        stepSize = CInt(driverProfile.GetValue(driverID, "StepSize", String.Empty, CStr(stepSize)))
        minPosition = CInt(driverProfile.GetValue(driverID, "MinPosition", String.Empty, CStr(minPosition)))
        maxPosition = CInt(driverProfile.GetValue(driverID, "MaxPosition", String.Empty, CStr(maxPosition)))
        rdf = CInt(driverProfile.GetValue(driverID, "RDF", String.Empty, CStr(rdf)))
    End Sub

    Private Sub WriteProfile()
        Dim driverProfile As New Profile With {.DeviceType = "Focuser"}
        ' CStr gives True/False and plain digits, which CBool and CInt read back. Each WriteValue
        ' rereads and rewrites the whole file, so this makes ten rewrites.
        driverProfile.WriteValue(driverID, "StartSpecific", CStr(startSpecific))
        driverProfile.WriteValue(driverID, "SpecificPosition", CStr(specificPosition))
        driverProfile.WriteValue(driverID, "BacklashEnabled", CStr(backlashEnabled))
        driverProfile.WriteValue(driverID, "BacklashAmount", CStr(backlashAmount))
        driverProfile.WriteValue(driverID, "FocuserSpeed", CStr(focuserSpeed))
        driverProfile.WriteValue(driverID, "ReverseDirection", CStr(reverseDirection))
        driverProfile.WriteValue(driverID, "StepSize", CStr(stepSize))
        driverProfile.WriteValue(driverID, "MinPosition", CStr(minPosition))
        driverProfile.WriteValue(driverID, "MaxPosition", CStr(maxPosition))
        driverProfile.WriteValue(driverID, "RDF", CStr(rdf))
    End Sub

End Class
