''' <summary>
''' Starts the application through its entry point, closes the form once idle, and expects exactly
''' one settings save at exit.
''' </summary>
Public Class AppTests
    <Fact>
    Public Sub ClosingTheMainFormSavesSettingsOnce()
        Dim saves = 0
        AddHandler Global.My.Settings.SettingsSaving, Sub() saves += 1
        AddHandler Application.Idle, Sub() If Global.My.Application.OpenForms.Count > 0 Then Global.My.Application.OpenForms(0).Close()
        Global.My.MyApplication.Main(New String() {})
        Assert.Equal(1, saves)
    End Sub
End Class
