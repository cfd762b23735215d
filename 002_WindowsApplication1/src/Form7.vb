' Displays a two-sided status screen built from shared arrays. gam holds one side's stats and com
' holds the other's, PainYou and PainCom hold up to eight status effects per side, and TTT and Tec
' hold the unlocked techniques. AddDim fills gam or com before run reads them. run writes the two
' stat labels, disables Form8 and calls Tec_Refreh, which rebuilds TTT and shows its icons.
' Mesagas temporarily replaces the label text, and AddPain stores an effect and redraws both
' effect rows.
Imports System.Media
Imports System.IO.File

Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tec_Refreh uses PictureBox27 to PictureBox32 as technique slots 24 to 29, since slot n maps
    ''' to PictureBox(n+3).
    ''' </summary>
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PictureBox01 to PictureBox08 show PainYou(1) to PainYou(8), one box per slot.
    ''' </summary>
    Friend WithEvents PictureBox08 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox07 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox06 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox05 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox04 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox03 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox02 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox01 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' PictureBox001 to PictureBox008 show PainCom(1) to PainCom(8) in the same way.
    ''' </summary>
    Friend WithEvents PictureBox008 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox007 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox006 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox005 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox004 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox003 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox002 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox001 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Only the ten names in dd are accepted. The name goes into the first empty slot from 1 to 8,
    ''' so duplicates take extra slots. Index 0 is never used. For example, with PainYou(1) filled
    ''' and PainYou(2) empty, AddPain("shell", "you") fills slot 2.
    ''' </summary>
    Sub AddPain(ByVal painname As String, Optional ByVal sel As String = "com")
        Dim dd(9) As String
        dd(0) = "akt down"
        dd(1) = "akt up"
        dd(2) = "cpid"
        dd(3) = "def down"
        dd(4) = "def up"
        dd(5) = "evel"
        dd(6) = "hp plus"
        dd(7) = "mp plus"
        dd(8) = "servaker"
        dd(9) = "shell"

        ' A name not found in dd ends this loop without storing anything, but control still falls
        ' through to ShowPains, so both rows are redrawn.
        For i = 0 To 9
            If dd(i) = painname Then
                For i2 = 1 To 8
                    ' Any sel other than "com" writes to the PainYou side.
                    If sel = "com" Then
                        If PainCom(i2) = "" Then
                            PainCom(i2) = painname
                            GoTo ShowPains
                        End If
                    Else
                        If PainYou(i2) = "" Then
                            PainYou(i2) = painname
                            GoTo ShowPains
                        End If
                    End If
                Next
                ' Leaving here when all eight slots are full means nothing is redrawn.
                Exit Sub
            End If

        Next

ShowPains:

        ' Both rows are rebuilt from scratch on every call. An empty slot hides its box, and a
        ' filled slot shows it.
        For i = 1 To 8

            Dim pc As PictureBox = Choose(i, PictureBox01, PictureBox02, PictureBox03, PictureBox04, PictureBox05, PictureBox06, PictureBox07, PictureBox08)
            If PainYou(i) = "" Then
                pc.Visible = False
            Else
                ' When the .jpg is missing, the box is still shown, keeping whatever background
                ' image it had before.
                If Not Dir(CurDir() & "\Add-On Terminal\img\status\" & PainYou(i) & ".jpg") = "" Then
                    pc.BackgroundImage = Image.FromFile(CurDir() & "/Add-On Terminal/img/status/" & PainYou(i) & ".jpg")
                End If
                pc.Visible = True
            End If
        Next

        For i = 1 To 8

            Dim pc As PictureBox = Choose(i, PictureBox001, PictureBox002, PictureBox003, PictureBox004, PictureBox005, PictureBox006, PictureBox007, PictureBox008)
            If PainCom(i) = "" Then
                pc.Visible = False
            Else
                If Not Dir(CurDir() & "\Add-On Terminal\img\status\" & PainCom(i) & ".jpg") = "" Then
                    pc.BackgroundImage = Image.FromFile(CurDir() & "/Add-On Terminal/img/status/" & PainCom(i) & ".jpg")
                End If
                pc.Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Any value of a other than "com" writes to gam. i must be within the bounds of the chosen
    ''' array.
    ''' </summary>
    Sub AddDim(ByVal a As String, ByVal i As Integer, ByVal str As String)
        If a = "com" Then
            com(i) = str
        Else
            gam(i) = str
        End If
    End Sub

    Sub run()
        ' gam(2)/gam(1) and gam(9)/gam(8) are printed as current/maximum pairs, and com(2)/com(1)
        ' likewise. Only gam has the second pair.
        Label3.Text = "" & gam(0) & vbCr & "Воля:: " & gam(2) & "/" & gam(1) & vbCr & "Спас:: " & gam(9) & "/" & gam(8)
        Label4.Text = "" & com(0) & vbCr & "Воля:: " & com(2) & "/" & com(1)
        ' Form8 stays disabled after this. Nothing in this code re-enables it.
        Form8.Enabled = False
        Tec_Refreh()

    End Sub

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub


    ''' <summary>
    ''' True paints a label red and False paints it blue. The texts replace the stats written by run
    ''' until run is called again; an empty ss leaves Label4 as it is (Опознание I's readout).
    ''' </summary>
    Public Sub Mesagas(ByVal a As Boolean, ByVal s As Boolean, ByVal aa As String, ByVal ss As String)

        If a = True Then
            Label3.ForeColor = Color.Red
        Else : Label3.ForeColor = Color.Blue
        End If
        If s = True Then
            Label4.ForeColor = Color.Red
        Else : Label4.ForeColor = Color.Blue
        End If

        If ss <> "" Then Label4.Text = ss
        ' Unlike ss, an empty aa still clears Label3.
        Label3.Text = aa
    End Sub

    ''' <summary>
    ''' TTT is filled from index 1 in a fixed order. The order decides which icon lands in which
    ''' box.
    ''' </summary>
    Public Sub Tec_Refreh()

        Dim Pc As PictureBox

        Dim Advancesd As Boolean = False
        Dim God As Boolean = False

        ' gam(10) selects the tier. "Бог" implies the advanced tier as well, and any other value
        ' unlocks only the ungated entries.
        If gam(10) = "Продвинутый" Then
            Advancesd = True
        ElseIf gam(10) = "Бог" Then
            God = True
            Advancesd = True
        Else
        End If

        'TTT

        Dim iii As Integer = 0

        ' Each of the five loops runs up to the count that Exploid returns for field 1 to 5 of
        ' Tec, and adds the entries for each step whose tier gate passes. A step whose gate fails
        ' adds nothing, but later steps are still checked. At full tier and full counts the loops
        ' add 12, 9, 3, 2 and 3 entries, which totals 29 and matches the 29 boxes below. For
        ' example, a basic tier with counts 3 and 2 in the first two fields yields TTT(1) to
        ' TTT(11).
        For i As Integer = 1 To Exploid(".", Tec, 1)


            If i = 1 Then
                iii += 1
                TTT(iii) = "11_Зло"
                iii += 1
                TTT(iii) = "111_Опознание I"

            ElseIf i = 2 Then
                iii += 1
                TTT(iii) = "12_Зараза"
                iii += 1
                TTT(iii) = "17_ВостановитьПамятьI"

            ElseIf i = 3 Then
                iii += 1
                TTT(iii) = "15_УменьшитьАКТ"
                iii += 1
                TTT(iii) = "16_УменьшитьDEF"

            ElseIf i = 4 And Advancesd = True Then
                iii += 1
                TTT(iii) = "21_УбойныеПатчи"

            ElseIf i = 5 And Advancesd = True Then
                iii += 1
                TTT(iii) = "23_УвеличитьAKT+DEF"
                iii += 1
                TTT(iii) = "24_УменьшитьAKT+DEF"

            ElseIf i = 6 And God = True Then
                iii += 1
                TTT(iii) = "31_Стабильность"
                iii += 1
                TTT(iii) = "37_СуперМегатрон"
            ElseIf i = 7 And God = True Then
                iii += 1
                TTT(iii) = "36_СуперДеление"
            End If

        Next


        For i As Integer = 1 To Exploid(".", Tec, 2)


            If i = 1 Then
                iii += 1
                TTT(iii) = "18_ВостановитьПамятьII"
                iii += 1
                TTT(iii) = "19_ЯдовитыНоль"
                iii += 1
                TTT(iii) = "110_ПрогресивныйКод"
            ElseIf i = 2 Then
                iii += 1
                TTT(iii) = "13_УвеличитьАКТ"
                iii += 1
                TTT(iii) = "14_УвеличитьDEF"
            ElseIf i = 3 And Advancesd = True Then
                iii += 1
                TTT(iii) = "25_Деление"
                iii += 1
                TTT(iii) = "26_ВостановитьПамятьIIIF"
            ElseIf i = 4 And Advancesd = True Then
                iii += 1
                TTT(iii) = "27_ВостановитьПамятьIV"
                iii += 1
                TTT(iii) = "210_ГнилойКод"
            End If

        Next

        For i As Integer = 1 To Exploid(".", Tec, 3)

            If i = 1 And Advancesd = True Then
                iii += 1
                TTT(iii) = "22_ОпознаниеII"
            ElseIf i = 2 And Advancesd = True Then
                iii += 1
                TTT(iii) = "28_Лечение"
                iii += 1
                TTT(iii) = "29_Мегатрон"
            End If

        Next

        For i As Integer = 1 To Exploid(".", Tec, 4)

            If i = 1 And God = True Then
                iii += 1
                TTT(iii) = "35_Расщипление"
            ElseIf i = 2 And God = True Then
                iii += 1
                TTT(iii) = "34_ВостановитьПамятьV"
            End If

        Next

        For i As Integer = 1 To Exploid(".", Tec, 5)

            If i = 1 And God = True Then
                iii += 1
                TTT(iii) = "32_Сфера"
            ElseIf i = 2 And God = True Then
                iii += 1
                TTT(iii) = "33_Вампир"
                iii += 1
                TTT(iii) = "38_Сервакер"
            End If

        Next


        ' The first empty entry stops the loop, so boxes past the filled entries are left as they
        ' were.
        For i = 1 To 29

            If TTT(i) = "" Then Exit For


            Pc = Choose(i, PictureBox4, PictureBox5, PictureBox6, PictureBox7, PictureBox8, PictureBox9, PictureBox10, PictureBox11, PictureBox12, PictureBox13, PictureBox14, PictureBox15, PictureBox16, PictureBox17, PictureBox18, PictureBox19, PictureBox20, PictureBox21, PictureBox22, PictureBox23, PictureBox24, PictureBox25, PictureBox26, PictureBox27, PictureBox28, PictureBox29, PictureBox30, PictureBox31, PictureBox32)



            ' The icon key is the part of the entry that Exploid picks by "_". The .ico file is
            ' loaded when it is there; otherwise the .png is, and Image.FromFile raises if that
            ' file is missing too.
            If Dir(CurDir() & "\Add-On Terminal\img\MP\" & Exploid("_", TTT(i), 1) & ".ico") = "" Then
                Pc.BackgroundImage = Image.FromFile(CurDir() & "/Add-On Terminal/img/MP/" & Exploid("_", TTT(i), 1) & ".png")
            Else : Pc.BackgroundImage = Image.FromFile(CurDir() & "/Add-On Terminal/img/MP/" & Exploid("_", TTT(i), 1) & ".ico")
            End If

            Pc.Visible = True
        Next


    End Sub

End Class
