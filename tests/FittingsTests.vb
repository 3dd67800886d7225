' Fitting panels through their own boxes; L = 500 м³/ч, D = 200 мм: v = 4.42 м/с, Pd = 11.73 Па.
Public Class FittingsTests
    Private Shared Function Run(ByVal p As Control, ByVal ParamArray t() As String) As String
        Dim b() As TextBox = p.Controls.OfType(Of TextBox)().ToArray()
        For i As Integer = 0 To t.Length - 1
            b(i).Text = t(i)
        Next
        Return p.Controls.OfType(Of Label)().Last().Text
    End Function

    ' (1 − 0.64)² = 0.1296; 3.2·tg^1.25(5°) = 3.2·0.04758 → ζ = 0.0197; ΔP = 0.0197·11.73 = 0.23
    <Fact> Public Sub DiffuserLoss()
        Using p As New RDiKo
            Assert.Contains("ζ = 0.020" & vbNewLine & "ΔP = 0.2 Па", Run(p, "500", "200", "250", "10"))
        End Using
    End Sub

    ' Confuser n = 0.64, 45°: −0.003795·(−11.245) = 0.043, Pd at D2; wide diffuser: cap (1 − 0.25)².
    <Fact> Public Sub ConfuserAndSuddenExpansionCap()
        Using p As New RDiKo
            Assert.Contains("ζ = 0.043" & vbNewLine & "ΔP = 0.5 Па", Run(p, "500", "250", "200", "45"))
            Assert.Contains("ζ = 0.563" & vbNewLine & "ΔP = 6.6 Па", Run(p, "500", "200", "400", "90"))
        End Using
    End Sub

    ' L 700, D 250: v = 3.96, Pd = 9.41, ζ = 50/9.41 = 5.31 → f = 0.460, d0 = 250·√0.46 = 170.
    <Fact> Public Sub DiaphragmOpening()
        Using p As New DrDi
            Assert.Contains("d0 = 170 мм" & vbNewLine & "f = 0.460" & vbNewLine & "ζ = 5.31", Run(p, "700", "250", "50"))
        End Using
    End Sub

    ' 90°: A1 = 1; R/D 2: B1 = 0.21/√2 = 0.1485; ΔP = 0.1485·11.73 = 1.7
    <Fact> Public Sub BendLoss()
        Using p As New RO
            Assert.Contains("ζ = 0.148" & vbNewLine & "ΔP = 1.7 Па", Run(p, "500", "200", "90", "2"))
        End Using
    End Sub

    ' 45°, R/D 1: 0.9·sin45°·0.21 = 0.134; 120°, R/D 0.5: (0.7 + 0.35·120/90)·0.21/0.5^2.5 = 1.386
    <Fact> Public Sub BendAngleBandsAndRadiusBranch()
        Using p As New RO
            Assert.Contains("ζ = 0.134", Run(p, "500", "200", "45", "1"))
            Assert.Contains("ζ = 1.386", Run(p, "500", "200", "120", "0.5"))
        End Using
    End Sub

    ' 25°: 1.54 + (3.91 − 1.54)/2 = 2.725; ΔP = 2.725·11.73 = 32.0
    <Fact> Public Sub ValveLoss()
        Using p As New DrKl
            Assert.Contains("ζ = 2.73" & vbNewLine & "ΔP = 32.0 Па", Run(p, "500", "200", "25"))
        End Using
    End Sub

    <Fact> Public Sub ValveTableEndsAndOutside()
        Using p As New DrKl
            Assert.Contains("ζ = 0.04", Run(p, "500", "200", "0"))
            Assert.Contains("ζ = 751.00", Run(p, "500", "200", "70"))
            Assert.Equal(Proverte, Run(p, "500", "200", "80"))
        End Using
    End Sub
End Class
