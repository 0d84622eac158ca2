' Each test runs the example host's path: CreateObject by the ProgId, SetupDialog, and the user's part on the
' open dialog through its own controls. Message boxes are closed by the test and their texts kept.
Imports ASCOM.Utilities

''' <summary>
''' xUnit builds a new instance for each test, so the constructor and Dispose wrap every test. They
''' set aside a real profile file and restore it afterwards, so each test starts with no stored
''' settings.
''' </summary>
Public Class SetupDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Must match the path Profile builds for DeviceType Focuser and the driver's ID; the "stores
    ''' nothing" tests check that this file was never created.
    ''' </summary>
    Private ReadOnly profileFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".ascom", "Focuser", "ASCOM.MHPCompact.Focuser.txt")
    Private ReadOnly savedProfile As String
    ''' <summary>
    ''' Collects the text of every message box closed during one test, across all its RunDialog
    ''' calls.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)

    Public Sub New()
        ' The colon keeps File.Delete inside the single-line If. With no file, savedProfile stays
        ' Nothing, and Dispose only deletes.
        If File.Exists(profileFile) Then savedProfile = File.ReadAllText(profileFile) : File.Delete(profileFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(profileFile)
        If savedProfile IsNot Nothing Then File.WriteAllText(profileFile, savedProfile)
    End Sub

    ' Returns True when the user's part closed the dialog; what stays open a tick later is closed here.
    Private Function RunDialog(userPart As Action(Of Form)) As Boolean
        ' ShowDialog blocks but pumps messages, so these UI-thread timers tick while it runs. The
        ' first tick that finds the dialog runs the user's part. A later tick that still finds it
        ' marks it stayed open and closes it.
        Dim dialog As Form = Nothing, stayedOpen As Boolean, failure As Exception = Nothing
        Dim messageTimer As New Timer With {.Interval = 50}, dialogTimer As New Timer With {.Interval = 50}
        AddHandler messageTimer.Tick, Sub()
                                          ' ToList takes a snapshot first, because Close changes
                                          ' OpenForms during the loop. The type name and the
                                          ' private msgbox_text field tie this to the Windows
                                          ' Forms implementation in use.
                                          For Each box In Application.OpenForms.OfType(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                              messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                              box.Close()
                                          Next
                                      End Sub
        AddHandler dialogTimer.Tick, Sub()
                                         If dialog IsNot Nothing Then
                                             stayedOpen = True
                                             dialog.Close()
                                             Return
                                         End If
                                         ' Matching on Visible makes ticks before the dialog is
                                         ' shown return and try again.
                                         dialog = Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(f) f.Name = "SetupDialogForm" AndAlso f.Visible)
                                         If dialog Is Nothing Then Return
                                         Try
                                             ' Exceptions, failed assertions among them, are kept
                                             ' rather than thrown from the Tick handler. They are
                                             ' rethrown once SetupDialog has returned.
                                             userPart(dialog)
                                         Catch e As Exception
                                             failure = e
                                         End Try
                                     End Sub
        messageTimer.Start()
        dialogTimer.Start()
        ' Late-bound, as in the example host, so the driver is reached the way a host program
        ' reaches it.
        Dim driver As Object = CreateObject("ASCOM.MHPCompact.Focuser")
        driver.SetupDialog()
        messageTimer.Stop()
        dialogTimer.Stop()
        If failure IsNot Nothing Then Throw failure
        ' If the user's part closed the dialog, SetupDialog returned before the next tick, so
        ' stayedOpen is still False.
        Return Not stayedOpen
    End Function

    Private Shared Function Find(dialog As Form, name As String) As Object
        ' Searches nested containers too. A wrong name throws on (0). Returning Object lets
        ' callers set Text, Checked or Value late-bound.
        Return dialog.Controls.Find(name, True)(0)
    End Function

    ' The settings as the dialog shows them: Last Position, then in the order of the profile's names below.
    Private Shared Function Shown(dialog As Form) As String
        ' TextBox gives Text, TrackBar gives Value, and the rest give Checked. A stored
        ' StartSpecific of True shows "False True": optLast is off and optSpecific is on.
        Return String.Join(" ", From name In {"optLast", "optSpecific", "txtSpecific", "chkBacklash", "txtBackAmount", "trkDelay", "chkRev", "txtStepSize", "txtMinPos", "txtMaxPos", "txtRDF"} Let control = Find(dialog, name)
                                Select If(TypeOf control Is TextBox, control.Text, If(TypeOf control Is TrackBar, control.Value, control.Checked)))
    End Function

    ''' <summary>
    ''' Same order as Shown after its first entry, and as the values in the first test.
    ''' </summary>
    Private Shared ReadOnly names As String() = {"StartSpecific", "SpecificPosition", "BacklashEnabled", "BacklashAmount", "FocuserSpeed", "ReverseDirection", "StepSize", "MinPosition", "MaxPosition", "RDF"}

    Private Shared Function Stored() As String
        Dim profile As New Profile With {.DeviceType = "Focuser"}
        ' A name missing from the profile appears as "?", so an unwritten setting shows up in the
        ' comparison.
        Return String.Join(" ", From name In names Select profile.GetValue("ASCOM.MHPCompact.Focuser", name, String.Empty, "?"))
    End Function

    Private Shared Function Locked(dialog As Form) As Boolean
        ' True only when all three advanced fields are disabled.
        Return Not Find(dialog, "txtMinPos").Enabled AndAlso Not Find(dialog, "txtMaxPos").Enabled AndAlso Not Find(dialog, "txtRDF").Enabled
    End Function

    <Fact>
    Public Sub Open_shows_the_stored_settings_with_the_advanced_fields_locked()
        Dim profile As New Profile With {.DeviceType = "Focuser"}
        ' Paired by index with names and written before the driver exists, so its constructor
        ' reads them.
        Dim values As String() = "True 120 True 15 40 True 3 10 9000 7".Split(" "c)
        For i As Integer = 0 To names.Length - 1
            profile.WriteValue("ASCOM.MHPCompact.Focuser", names(i), values(i))
        Next
        Dim shownThen As String = Nothing, lockedThen As Boolean, advancedThen As Boolean = True
        RunDialog(Sub(dialog)
                      shownThen = Shown(dialog)
                      lockedThen = Locked(dialog)
                      advancedThen = Find(dialog, "chkAdvanced").Checked
                  End Sub)
        Assert.Equal("False True 120 True 15 40 True 3 10 9000 7", shownThen)
        Assert.True(lockedThen)
        Assert.False(advancedThen)
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub OK_stores_every_setting_truncated_and_the_next_opening_shows_them()
        Dim closed = RunDialog(Sub(dialog)
                                   Find(dialog, "optLast").Checked = True
                                   ' Stored as 12 per the assertion below. StartSpecific is stored
                                   ' False because optLast is checked.
                                   Find(dialog, "txtSpecific").Text = "12.7"
                                   Find(dialog, "chkBacklash").Checked = True
                                   Find(dialog, "txtBackAmount").Text = "5"
                                   Find(dialog, "trkDelay").Value = 60
                                   Find(dialog, "chkRev").Checked = True
                                   Find(dialog, "txtStepSize").Text = "2"
                                   Find(dialog, "txtMinPos").Text = "1"
                                   Find(dialog, "txtMaxPos").Text = "5000"
                                   Find(dialog, "txtRDF").Text = "3"
                                   Find(dialog, "btnOK").PerformClick()
                               End Sub)
        Assert.True(closed)
        Assert.Equal("False 12 True 5 60 True 2 1 5000 3", Stored())
        Dim shownNext As String = Nothing
        ' A new driver rereads the file. Nothing is clicked, so the tick closes the dialog.
        RunDialog(Sub(dialog) shownNext = Shown(dialog))
        Assert.Equal("True False 12 True 5 60 True 2 1 5000 3", shownNext)
        Assert.Empty(messages)
    End Sub

    <Theory>
    <InlineData("txtStepSize", "abc", "Step Size")>
    <InlineData("txtRDF", "-3", "RDF")>
    Public Sub OK_with_a_bad_number_names_the_field_stays_open_and_stores_nothing(field As String, text As String, fieldName As String)
        ' A modal form closed by the tick gets DialogResult Cancel, so WriteProfile never runs.
        Dim closed = RunDialog(Sub(dialog)
                                   Find(dialog, field).Text = text
                                   Find(dialog, "btnOK").PerformClick()
                               End Sub)
        Assert.False(closed)
        Assert.Contains(fieldName, Assert.Single(messages))
        ' The constructor removed any file, so existence would mean something wrote.
        Assert.False(File.Exists(profileFile))
    End Sub

    <Fact>
    Public Sub Cancel_closes_and_stores_nothing()
        Dim closed = RunDialog(Sub(dialog)
                                   ' Edits made before Cancel, to show that they are discarded.
                                   Find(dialog, "txtStepSize").Text = "77"
                                   Find(dialog, "chkRev").Checked = True
                                   Find(dialog, "btnCancel").PerformClick()
                               End Sub)
        Assert.True(closed)
        Assert.False(File.Exists(profileFile))
    End Sub

    <Fact>
    Public Sub Enable_unlocks_the_advanced_fields_with_a_warning_and_unchecking_locks_them()
        Dim unlocked As Boolean, lockedAgain As Boolean
        RunDialog(Sub(dialog)
                      Find(dialog, "chkAdvanced").Checked = True
                      unlocked = Find(dialog, "txtMinPos").Enabled AndAlso Find(dialog, "txtMaxPos").Enabled AndAlso Find(dialog, "txtRDF").Enabled
                      Find(dialog, "chkAdvanced").Checked = False
                      lockedAgain = Locked(dialog)
                  End Sub)
        Assert.True(unlocked)
        Assert.True(lockedAgain)
        ' Single means checking warns once and unchecking shows no message.
        Assert.Contains("ADVANCED USERS", Assert.Single(messages))
    End Sub

    ' No browser starts here, so each link shows the form's own message of the failed start.
    <Theory>
    <InlineData("PictureBox1")>
    <InlineData("lblWebsite")>
    Public Sub A_link_without_a_browser_shows_why(link As String)
        ' PictureBox and Label have no PerformClick, so the protected OnClick is invoked by
        ' reflection to raise their Click handlers.
        RunDialog(Sub(dialog) GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(dialog, link), {EventArgs.Empty}))
        ' Passes only if the failed start raises a Win32Exception with native code 2 and the form
        ' shows its message.
        Assert.Equal(New ComponentModel.Win32Exception(2).Message, Assert.Single(messages))
    End Sub

End Class
