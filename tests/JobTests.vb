''' <summary>
''' Tests the application's startup and shutdown hooks by calling WindowsFormsApplicationBase's
''' protected methods through reflection, plus one window-style flag check; the title test changes a
''' shared global and restores it afterwards.
''' </summary>
Public Class JobTests
    Private Shared Function CallProtected(name As String) As Object
        Dim app = Global.Xam.My.Application
        Dim m = GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        ' Passes EventArgs.Empty only when the method declares parameters, so parameterless hooks
        ' are called with no arguments.
        Return m.Invoke(app, If(m.GetParameters().Length = 0, Nothing, {EventArgs.Empty}))
    End Function

    <Fact>
    Public Sub SettingsAreSavedWhenTheApplicationShutsDown()
        Dim saving = False
        AddHandler Global.Xam.MySettings.Default.SettingsSaving, Sub(s, e) saving = True
        CallProtected("OnShutdown")
        Assert.True(saving)
    End Sub

    <Fact>
    Public Sub StyleBitsCombineWithOr()
        Assert.Equal(&H30000UI, CUInt(WindowStyleFlag.WS_MINIMIZEBOX Or WindowStyleFlag.WS_MAXIMIZEBOX))
    End Sub

    <Fact>
    Public Sub MainWindowIsTitledWithTheSubjectName()
        ' Saved so that Finally restores the shared global even if an assertion or form creation
        ' throws.
        Dim kept = MY_SUBJECT_JPN
        Try
            Assert.Equal("国語", kept)
            ' Set before the main form is created so that its title reads the new value.
            MY_SUBJECT_JPN = "数学"
            CallProtected("OnCreateMainForm")
            Dim form = CType(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Global.Xam.My.Application), Windows.Forms.Form)
            Assert.Equal("数学", form.Text)
        Finally
            MY_SUBJECT_JPN = kept
        End Try
    End Sub
End Class
