' Air formulas shared by the calculation panels, the free-version airflow limit and the message
' that a panel shows in place of its result when an entry is wrong.
Public Module Air
    ''' <summary>Air density, kg/m³.</summary>
    Public Const Ro As Double = 1.2
    Public Const Proverte As String = "Проверьте исходные данные"

    ''' <summary>
    ''' The number in a text. Empty or non-numeric text, or one that is not above zero where a
    ''' positive value is asked, raises ArgumentException, which a panel shows as Proverte.
    ''' </summary>
    Public Function Num(ByVal text As String, Optional ByVal positive As Boolean = True) As Double
        If Not IsNumeric(text) OrElse (positive AndAlso CDbl(text) <= 0) Then Throw New ArgumentException(Proverte)
        Return CDbl(text)
    End Function

    ''' <summary>
    ''' Airflow L in m³/h from its box. While the main form holds no valid code (regstatus2 False),
    ''' more than 777 is taken as 777 and the box shows 777.
    ''' </summary>
    Public Function Airflow(ByVal box As Control) As Double
        Dim L As Double = Num(box.Text)
        Dim main As VC2 = TryCast(box.FindForm(), VC2)
        If L > 777 AndAlso (main Is Nothing OrElse Not main.regstatus2) Then
            box.Text = "777"
            L = 777
        End If
        Return L
    End Function

    ''' <summary>Section, m², of a round duct of diameter D in mm.</summary>
    Public Function Area(ByVal D As Double) As Double
        Return Math.PI * (D / 1000) ^ 2 / 4
    End Function

    ''' <summary>
    ''' Section F (m²) and equivalent diameter dэ = 2AB/(A+B) (m) of a duct written as "D" (round)
    ''' or "AxB" (rectangular) in mm; the x may be Latin, Cyrillic or ×.
    ''' </summary>
    Public Sub Duct(ByVal size As String, ByRef F As Double, ByRef de As Double)
        Dim ab() As String = size.Split("x"c, "х"c, "×"c)
        Select Case ab.Length
            Case 1
                de = Num(ab(0)) / 1000
                F = Area(de * 1000)
            Case 2
                Dim A As Double = Num(ab(0)) / 1000
                Dim B As Double = Num(ab(1)) / 1000
                F = A * B
                de = 2 * A * B / (A + B)
            Case Else
                Throw New ArgumentException(Proverte)
        End Select
    End Sub

    ''' <summary>Velocity v = L/(3600·F), m/s, of airflow L (m³/h) through section F (m²).</summary>
    Public Function Speed(ByVal L As Double, ByVal F As Double) As Double
        Return L / (3600 * F)
    End Function

    ''' <summary>Dynamic pressure Pd = ρv²/2, Pa.</summary>
    Public Function Pd(ByVal v As Double) As Double
        Return Ro * v ^ 2 / 2
    End Function

    ''' <summary>
    ''' Friction loss per metre R, Pa/m, in a steel duct (kэ = 0.1 mm) of equivalent diameter de (m):
    ''' Re = v·dэ/ν with ν = 15.1·10⁻⁶ m²/s, λ = 0.11·(kэ/dэ + 68/Re)^0.25, R = λ/dэ·Pd.
    ''' </summary>
    Public Function Friction(ByVal v As Double, ByVal de As Double) As Double
        Dim Re As Double = v * de / 0.0000151
        Return 0.11 * (0.0001 / de + 68 / Re) ^ 0.25 / de * Pd(v)
    End Function
End Module
