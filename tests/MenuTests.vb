' Menus and HOME/BACK between the screens, clicked as a user clicks them.
Public Class MenuTests

    ''' <summary>
    ''' My.Forms hands back the current default instance and builds a new one once the old is
    ''' disposed, so forms are reached through it again after each press.
    ''' </summary>
    Private ReadOnly Forms As Global.My.MyProject.MyForms = Global.My.MyProject.Forms

    Private Shared Sub Press(ByVal form As System.Windows.Forms.Form, ByVal button As String)
        ' A name not found among the form's own controls gives Nothing, and the click then fails
        ' with a NullReferenceException.
        CType(form.Controls(button), System.Windows.Forms.Button).PerformClick()
    End Sub

    ' Opens the screen from its menu, checks that BACK shows the menu, opens it again and checks
    ' that HOME shows MainForm.
    Private Sub Screen(ByVal menuButton As String, ByVal menu As Func(Of System.Windows.Forms.Form), ByVal open As String,
                       ByVal target As Func(Of System.Windows.Forms.Form), ByVal back As String, ByVal home As String)
        Press(Forms.MainForm, menuButton)
        Assert.False(Forms.MainForm.Visible)
        ' menu and target are called again after each press because BACK and HOME dispose the form
        ' and the next call must reach its new instance.
        Press(menu(), open)
        Assert.True(target().Visible, target().Name)
        Press(target(), back)
        Assert.True(menu().Visible, menu().Name)
        Press(menu(), open)
        Press(target(), home)
        Assert.True(Forms.MainForm.Visible)
    End Sub

    <Fact>
    Public Sub MenusReachEveryScreenAndHomeAndBackReturn()
        Dim main = Connect()
        Try
            main.Show()
            Screen("Button1", Function() Forms.GenSETUPform, "Button1", Function() Forms.ConvFactorForm, "Button1", "Button2")
            Screen("Button2", Function() Forms.GENUtilitiesForm, "Button1", Function() Forms.KFactorsForm, "Button7", "Button6")
            Screen("Button2", Function() Forms.GENUtilitiesForm, "Button2", Function() Forms.CalcKFactorsForm, "Button3", "Button2")
            Screen("Button2", Function() Forms.GENUtilitiesForm, "Button3", Function() Forms.Button, "Button3", "Button2")
            Screen("Button3", Function() Forms.GenDiagnForm, "Button1", Function() Forms.RawValuesForm, "Button4", "Button1")
            Screen("Button3", Function() Forms.GenDiagnForm, "Button2", Function() Forms.CalParamForm, "Button2", "Button1")
            ' Each pair is a menu button on MainForm and that menu's HOME; the menu is found as
            ' the only visible open form, which holds only because MainForm is hidden.
            For Each menu In {("Button1", "Button2"), ("Button2", "Button5"), ("Button3", "Button3")}
                Press(main, menu.Item1)
                Press(System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Single(Function(f) f.Visible), menu.Item2)
                Assert.True(main.Visible)
            Next
            Press(main, "Button4")
            Assert.True(main.Visible)
            Assert.Contains("Quick Setup Mode", Forms.QuickSetupNotes.TextBox1.Text)
            Press(Forms.QuickSetupNotes, "Button2")
            Assert.True(main.Visible)
        Finally
            ' Timer1 polls the meter on each tick, so it is stopped before the link is turned off
            ' and the form disposed.
            main.Timer1.Stop()
            SerialCommOnOff(0)
            main.Dispose()
        End Try
    End Sub

End Class
