' The main form as the program runs it: shown, so that ME_Shown has run LoadProtect.
Public Class VC2Tests
    Private Shared Function Shown() As VC2
        Dim f As New VC2
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Hover(ByVal f As VC2, ByVal name As String, ByVal tile As Button)
        GetType(VC2).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {tile, EventArgs.Empty})
    End Sub

    <Fact> Public Sub TileShowsItsPanelAndHidesTheOthers()
        Using f As VC2 = Shown()
            f.BE3.PerformClick()   ' tag 5
            Assert.True(f.DrKl1.Visible)
            Assert.False(f.licenziya.Visible)
            Assert.Equal(1, f.Controls.OfType(Of UserControl)().Count(Function(c) c.Visible))
        End Using
    End Sub

    <Fact> Public Sub HoverShowsHintAndLeavingShowsStatusByRegistration()
        Using f As VC2 = Shown()
            Hover(f, "BUTTON_MouseEnter", f.BE3)
            Assert.Equal("Расчет дроссельного клапана", f.HELP.Text)
            Hover(f, "BUTTON_MouseLeave", f.BE3)
            Assert.Contains("Расход воздуха ограничен 777 куб.м/час", f.HELP.Text)
            f.regstatus2 = True
            Hover(f, "BUTTON_MouseLeave", f.BE3)
            Assert.Equal("Vent-Calc 2.0 /полная версия/", f.HELP.Text)
        End Using
    End Sub

    ' No code gives "000-..." (getreg lifts every code to nine digits), so this one is always wrong.
    <Fact> Public Sub StartShowsLicenceTabsAndAWrongCodeIsRejected()
        Using f As VC2 = Shown()
            Assert.True(f.licenziya.Visible)
            Assert.Equal(f.getserial(), f.sn.Text)
            f.licenziya.SelectedTab = f.TabPage2
            f.kr.Text = "000-000-000"
            Assert.False(f.regstatus())
            Assert.False(f.regstatus2)
            Assert.False(f.kr.ReadOnly)
            Assert.False(f.regok.Visible)
        End Using
    End Sub

    <Fact> Public Sub SerialAndCodeHaveTheDddDddDddForm()
        Using f As New VC2
            Assert.Matches("^\d{3}-\d{3}-\d{3}$", f.getserial())
            Assert.Matches("^\d{3}-\d{3}-\d{3}$", f.getreg("100-005-000"))
        End Using
    End Sub

    <Fact> Public Sub PanelThatBecomesVisibleIsStarted()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Vent-Calc", "ducts", "250")
        Using f As VC2 = Shown()
            f.BV1.PerformClick()   ' tag 1
            Assert.Equal(New Object() {"250"}, f.Rvv1.ComboBox1.Items.Cast(Of Object)().ToArray())
        End Using
    End Sub
End Class
