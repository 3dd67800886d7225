' Main window of the ventilation calculator: a column of tiles switches which calculation panel is
' visible, a label acts as a drag handle for the borderless form, and a license tab checks an
' unlock code. On show, LoadProtect fills the serial label and the saved code, then SaveProtect
' calls regstatus, which compares the code with getreg(getserial()) and caches the outcome in
' regstatus2. The click, hover and show handlers read regstatus2 to choose what to display. Every
' change to the code box re-runs that check.
Imports System.Math
Public Class VC2
    ''' <summary>
    ''' Cursor position inside Label1 recorded while no button is held; it is the anchor for
    ''' dragging.
    ''' </summary>
    Dim t_x As Short
    Dim t_y As Short
    ''' <summary>
    ''' Result of the last regstatus call. It is False until LoadProtect has run.
    ''' </summary>
    Protected Friend regstatus2 As Boolean = False
    ''' <summary>
    ''' Counts every change to the code box, including the one LoadProtect makes.
    ''' </summary>
    Protected Friend nakopit As Short = 0


    Private Sub Hide_all()
        Fvv1.Visible = False
        Vsn1.Visible = False
        Zont1.Visible = False
        DrDi1.Visible = False
        Ve1.Visible = False
        Logic1.Visible = False
        RDiKo1.Visible = False
        ReSe1.Visible = False
        Rvv1.Visible = False
        Ro1.Visible = False
        DrKl1.Visible = False
        Kalor1.Visible = False
        licenziya.Visible = False
    End Sub

    ''' <summary>
    ''' Tags come from the designer as strings "0".."12" and are not tied to button names; BE3, for
    ''' example, carries tag 5. Late binding converts the tag for the comparisons. Hide_all runs
    ''' first, so at most one panel ends up visible.
    ''' </summary>
    Private Sub BUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BV0.Click, BV1.Click, BE0.Click, BE6.Click, BE2.Click, BE3.Click, BE1.Click, BE5.Click, BE4.Click, BK0.Click, BK1.Click, BK2.Click
        Hide_all()
        Select Case sender.tag
            Case 0
                Fvv1.Visible = True
            Case 1
                Rvv1.Visible = True
            Case 2
                RDiKo1.Visible = True
            Case 3
                DrDi1.Visible = True
            Case 4
                Ro1.Visible = True
            Case 5
                DrKl1.Visible = True
            Case 6
                Vsn1.Visible = True
            Case 7
                Zont1.Visible = True
            Case 8
                ReSe1.Visible = True
            Case 9

            Case 10
                Kalor1.Visible = True
            Case 11
                Ve1.Visible = True
            Case 12
                Logic1.Visible = True
        End Select
    End Sub

    Private Sub BUTTON_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BV0.MouseEnter, BV1.MouseEnter, BE0.MouseEnter, BE6.MouseEnter, BE2.MouseEnter, BE3.MouseEnter, BE1.MouseEnter, BE5.MouseEnter, BE4.MouseEnter, BK0.MouseEnter, BK1.MouseEnter, BK2.MouseEnter
        Select Case sender.tag
            Case 0
                HELP.Text = "Управление перечнем воздуховодов"
            Case 1
                HELP.Text = "Расчет воздуховода"
            Case 2
                HELP.Text = "Расчет конфузора / диффузора"
            Case 3
                HELP.Text = "Расчет дроссельной диафрагмы"
            Case 4
                HELP.Text = "Расчет отводов / колена"
            Case 5
                HELP.Text = "Расчет дроссельного клапана"
            Case 6
                HELP.Text = "Расчет унифицированных деталей по ВСН 353-86"
            Case 7
                HELP.Text = "Расчет приточной / вытяжной шахты"
            Case 8
                HELP.Text = "Расчет решеток / сеток"
            Case 9

            Case 10
                HELP.Text = "Расчет тепловой нагрузки калорифера"
            Case 11
                HELP.Text = "Расчет естественной вентиляции"
            Case 12
                HELP.Text = "Ускоренный расчет сети - мгновенно генерирует математически приблеженный к реальному образ вентиляционной сети, на основании минимальных исходных данных и рассчитывает её сопротивление."
        End Select
    End Sub

    ''' <summary>
    ''' Restores the idle status text in place of the hover hint, based on the cached registration
    ''' flag.
    ''' </summary>
    Private Sub BUTTON_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BV0.MouseLeave, BV1.MouseLeave, BE0.MouseLeave, BE6.MouseLeave, BE2.MouseLeave, BE3.MouseLeave, BE1.MouseLeave, BE5.MouseLeave, BE4.MouseLeave, BK0.MouseLeave, BK1.MouseLeave, BK2.MouseLeave
        If regstatus2 = True Then
            HELP.Text = "Vent-Calc 2.0 /полная версия/"
        Else
            HELP.Text = "Vent-Calc 2.0 /бесплатная-ограниченная версия/" & vbNewLine & "Расход воздуха ограничен 777 куб.м/час" & vbNewLine & "для получения более подробной информации" & vbNewLine & "прочтите лицензионное соглашение"
        End If
    End Sub

    ''' <summary>
    ''' Each listed module is initialised through its Starting method every time it becomes visible,
    ''' not only on first display.
    ''' </summary>
    Private Sub MODUL_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vsn1.VisibleChanged, Zont1.VisibleChanged, Fvv1.VisibleChanged, Rvv1.VisibleChanged, ReSe1.VisibleChanged, Kalor1.VisibleChanged, DrKl1.VisibleChanged, DrDi1.VisibleChanged, Ve1.VisibleChanged, Logic1.VisibleChanged, Ro1.VisibleChanged
        If sender.visible = True Then
            sender.Starting()
        End If
    End Sub

    ''' <summary>
    ''' LoadProtect must run before the Select, because regstatus2 is only set inside the
    ''' SaveProtect call it makes. Without a valid code the license tabs are shown; with one, the
    ''' duct list panel opens.
    ''' </summary>
    Protected Sub ME_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim leg As Boolean = True
        Hide_all()
        LoadProtect()
        Select Case regstatus2
            Case False
                licenziya.Visible = True
            Case leg
                Fvv1.Visible = True
        End Select
    End Sub


    ''' <summary>
    ''' Form-relative coordinates stay fixed while the form moves under the cursor, so the offset
    ''' from the anchor is the move amount. Example: anchor (10,20) and cursor at (15,18) with the
    ''' left button held move the form 5 right and 2 up.
    ''' </summary>
    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Dim dx As Short
        Dim dy As Short
        dx = e.X - t_x
        dy = e.Y - t_y
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Left = Left + dx
            Top = Top + dy
        Else
            t_x = e.X
            t_y = e.Y
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, without the usual form closing sequence.
    ''' </summary>
    Private Sub Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        End
    End Sub

    Private Sub Minimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Form.ActiveForm.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub License_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Hide_all()
        licenziya.Visible = True
    End Sub

    ''' <summary>
    ''' The hover images for the three window buttons are 0, 1 and 2 in the windowpic list; 3 is the idle
    ''' image they all return to.
    ''' </summary>
    Private Sub Close_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseEnter
        Label2.ImageIndex = 0
    End Sub

    Private Sub Close_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.ImageIndex = 3
    End Sub

    Private Sub Minimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseEnter
        Label3.ImageIndex = 1
    End Sub

    Private Sub Minimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave
        Label3.ImageIndex = 3
    End Sub

    Private Sub License_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.MouseEnter
        Label4.ImageIndex = 2
    End Sub

    Private Sub License_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.MouseLeave
        Label4.ImageIndex = 3
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TopMost = CheckBox1.Checked
    End Sub


    ''' <summary>
    ''' A stored value is accepted only if it is 11 characters long, the length of the "ddd-ddd-ddd"
    ''' format and the box's MaxLength. Setting kr.Text can raise kr_TextChanged, which runs the
    ''' check as well.
    ''' </summary>
    Protected Friend Sub LoadProtect()
        sn.Text = getserial()
        Dim kluch As String = Trim(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Vent-Calc", "key", ""))
        If Len(kluch) = 11 Then
            kr.Text = kluch
        Else
            kr.Text = ""

        End If
        SaveProtect()
    End Sub

    ''' <summary>
    ''' On a match the box becomes read-only and the code is written back under
    ''' HKEY_CURRENT_USER\Vent-Calc. On a mismatch the box stays editable and the confirmation label
    ''' is hidden.
    ''' </summary>
    Protected Friend Sub SaveProtect()
        Dim leg As Boolean = True
        Select Case regstatus()
            Case False
                kr.ReadOnly = False
                regok.Visible = False
            Case leg
                kr.ReadOnly = True
                My.Computer.Registry.CurrentUser.CreateSubKey("Vent-Calc")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Vent-Calc", "key", kr.Text)
                regok.Visible = True
        End Select

    End Sub

    Protected Friend Sub kr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kr.TextChanged
        ' After the 101st change the program shows a message and terminates.
        nakopit = nakopit + 1
        If nakopit > 100 Then
            MsgBox("Обнаружена попытка подбора ключа!")
            End
        End If
        SaveProtect()
    End Sub


    ''' <summary>
    ''' Reads the C: volume serial through the Scripting.FileSystemObject COM object. The scaled
    ''' value is made non-negative, cut to its last nine digits if longer, and lifted by 100000000
    ''' if shorter, so it always has nine digits. Example: 5000 becomes 100005000 and is shown as
    ''' "100-005-000".
    ''' </summary>
    Protected Friend Function getserial() As String

        Dim drive, serial, fso As Object
        fso = CreateObject("Scripting.FileSystemObject")
        drive = fso.GetDrive("C:")
        serial = Round(CDec(drive.SerialNumber) * 1.12321D)

        If serial < 0 Then
            serial = 0 - serial
        End If
        If serial > 999999999 Then
            serial = CDec(Strings.Right(serial, 9))
        End If
        If serial < 100000000 Then
            serial = serial + 100000000
        End If
        serial = Trim(serial)
        serial = Strings.Left(serial, 3) & "-" & Mid(serial, 4, 3) & "-" & Strings.Right(serial, 3)
        getserial = serial

    End Function

    Protected Friend Function getreg(ByVal ser As String) As String

        Dim serial, kluch As String
        Dim seri, k As Double
        ' Drops the dashes by taking characters 1–3, 5–7 and 9–11, so the input must be in the
        ' 11-character "ddd-ddd-ddd" form.
        serial = Strings.Left(ser, 3) & Mid(ser, 5, 3) & Strings.Right(ser, 3)
        seri = Convert.ToDouble(CDec(serial))

        k = Convert.ToDouble(Round(CDec(seri ^ 1.135218789)))

        ' The same nine-digit normalisation as getserial. No sign step is needed because the base
        ' is positive.
        If k > 999999999 Then
            k = CDec(Strings.Right(k, 9))
        End If
        If k < 100000000 Then
            k = k + 100000000
        End If
        k = Trim(k)
        kluch = Strings.Left(k, 3) & "-" & Mid(k, 4, 3) & "-" & Strings.Right(k, 3)
        getreg = kluch
    End Function


    ''' <summary>
    ''' Rebuilds the expected code from the current drive each time instead of keeping it. Trim lets
    ''' surrounding spaces in the box still match. The cached regstatus2 is set as a side effect.
    ''' </summary>
    Protected Friend Function regstatus() As Boolean
        Dim cursn, cursn1, reg As String
        cursn = getserial()
        cursn1 = Trim(kr.Text)
        reg = getreg(cursn)
        If cursn1 <> reg Then
            regstatus = False
            regstatus2 = False
        Else
            regstatus = True
            regstatus2 = True
        End If

    End Function

End Class
