' Advances up to fourteen timed work slots on each timer tick and finishes any slot whose
' countdown has reached zero. Adir holds each slot's state: -1 idle, 0 due, and a positive value
' for the ticks still left. A due slot reads its job code from column 10 of its row and then adds
' or removes item rows in MiveLix_IV, where column 1 is the name and column 2 the count. Some jobs
' also pay through Money. Calls come in a fixed order: activ(17) before slot-table reads,
' activ(16) before stock edits, and activ(3) before reading the bonus values in row 1.
Imports System.Math

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Adir values of -1, 0 and positive counts are handled; any other negative value falls
    ''' into the countdown branch and keeps decreasing, so that slot never finishes.
    ''' </summary>
    Private Sub dir_TIMER_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dir_TIMER.Tick


        Dim x As Integer
        ' CInt rounds the fractional seconds to a whole number before OpenTime is compared.
        Dim tm As Integer = CInt(DateAndTime.Timer)
        ' DateAndTime.Timer counts seconds since midnight. Once it is more than 1000 seconds past
        ' OpenTime, the whole tick is skipped and no slot counts down or finishes. Past midnight
        ' the count restarts near zero, which makes the difference negative.
        If tm - OpenTime > 1000 Then Exit Sub
        ' Adir must have indices up to 14. Slot x also selects row x in tables 2 and 3.
        For x = 1 To 14
            If Adir(x) = -1 Then GoTo NextSlot

            ' A slot finishes only on the tick where its count is exactly 0. Positive counts are
            ' only decremented.
            If Adir(x) = 0 Then
                ' activ(17) comes before the slot-table reads below, and activ(16) before the item
                ' stock edits. Each read or edit is grouped after the matching call.
                activ(17)
                Dim cell As Integer
                Try
                    ' Column 10 holds the job code. Periods are removed and the text is converted
                    ' to Integer. A value that cannot be converted throws, and the slot is made
                    ' idle without running any job.
                    cell = MiveLix_IV.ReadTab("", 2, x, 10).Replace(".", "")
                Catch
                    Adir(x) = -1
                    GoTo NextSlot
                End Try
                Dim cnt As Integer = 0
                activ(16)
                ' The slot is marked idle before the job runs. A job that throws partway is
                ' therefore not retried on the next tick, and any stock changes it already made
                ' stay in place.
                Adir(x) = -1
                Try
                    ' Codes outside 1 to 12 match no Case, but the slot is still closed by
                    ' Activa_OFF and the column 4 reset.
                    Select Case cell
                        Case 1
                            ' Add pattern, reused by the producing jobs. FindCell returns 0 or -1
                            ' when no row has this name. EditCell with row 0 then creates the row
                            ' and returns its index, with count "1" in column 2 and "10" in column
                            ' 3. Otherwise the count in column 2 is incremented.
                            cell = MiveLix_IV.FindCell("", 1, "готовый картон", 0)
                            If cell = 0 Or cell = -1 Then
                                cell = MiveLix_IV.EditCell("", 1, 0, "готовый картон")
                                MiveLix_IV.EditCell("", 2, cell, "1")
                                MiveLix_IV.EditCell("", 3, cell, "10")
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                cnt += 1
                                MiveLix_IV.EditCell("", 2, cell, cnt)
                            End If

                            ' Consume pattern: if the ingredient is absent, nothing is taken and
                            ' the job still produces its item.
                            cell = MiveLix_IV.FindCell("", 1, "материалы для производства катона", 0)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                ' When the last unit is taken, the row is deleted rather than left
                                ' with a count of 0.
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If

                            cell = MiveLix_IV.FindCell("", 1, "краденые номера кредитных карт", 0)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If

                        ' Sells one unit of finished cardboard. The 400 is paid even when no
                        ' cardboard row was found.
                        Case 2
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, "готовый картон", 0)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If
                            Money(400)

                        Case 3
                            activ(17)
                            Dim Vir As String = ""
                            Dim a As String
                            Dim b As Integer
                            ' Scans entries 1 to FiXTab of table 3, row x, and stops at the first
                            ' one beginning with "(#)". Mid from position 5 skips that marker and
                            ' the character after it, so an entry "(#) 12" becomes "вирус 12". If
                            ' no entry matches, Vir stays an empty string.
                            For b = 1 To MiveLix_IV.FiXTab("", 3, x)
                                a = MiveLix_IV.ReadTab("", 3, x, b)
                                If Mid(a, 1, 3) = "(#)" Then
                                    Vir = "вирус " & Mid(a, 5)
                                    Exit For
                                End If
                            Next
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, Vir, 0)
                            If cell = 0 Or cell = -1 Then
                                cell = MiveLix_IV.EditCell("", 1, 0, Vir)
                                MiveLix_IV.EditCell("", 2, cell, "1")
                                MiveLix_IV.EditCell("", 3, cell, "10")
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                cnt += 1
                                MiveLix_IV.EditCell("", 2, cell, cnt)
                            End If
                            ' The file payload strips the "вирус " prefix again, so "вирус 12"
                            ' yields "virus=12".
                            Form1.AddFiles(Vir & ".exe", "50", "virus=" & Replace(Vir, "вирус ", ""), "созданный вами вирус")


                        Case 4
                            Dim m As Integer
                            Dim n As String
                            Dim o As String
                            ' activ(3) is called before row 1 of table 2 is read, and column 7 of
                            ' that row scales the payment.
                            activ(3)
                            m = 0
                            Try
                                m = MiveLix_IV.ReadTab("", 2, 1, 7)
                            Catch ex As Exception
                                ' If the read fails, the multiplier defaults to 1, giving a bonus
                                ' of 10.
                                m = 1
                            End Try
                            m *= 10
                            activ(17)
                            Dim item As String = ""
                            n = MiveLix_IV.ReadTab("", 2, x, 8)
                            o = MiveLix_IV.ReadTab("", 2, x, 9)
                            ' The sold item comes from column 8 when that value starts with
                            ' "вирус". Otherwise column 9 is used without checking its prefix.
                            If Mid(n, 1, 5) = "вирус" Then
                                item = n
                            Else
                                item = o
                            End If
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, item, 0)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If

                            cell = MiveLix_IV.FindCell("", 1, "чистые cd", 0)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If
                            ' Worked example: column 7 holding 4 gives m = 40 and a payment of
                            ' 570. A failed read gives 540.
                            Money(530 + m)

                        Case 5
                            activ(17)
                            Dim a As Integer
                            ' FindTab searches for the shorter prefix "(#". Mid from position 5
                            ' then takes the rest, so "(#) 40" becomes the item "crack 40%".
                            a = MiveLix_IV.FindTab("", 3, x, "(#", 0)
                            Dim item As String = ""
                            item = "crack " & Mid(MiveLix_IV.ReadTab("", 3, x, a), 5) & "%"
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, item, 0)
                            If cell = 0 Or cell = -1 Then
                                cell = MiveLix_IV.EditCell("", 1, 0, item)
                                MiveLix_IV.EditCell("", 2, cell, "1")
                                MiveLix_IV.EditCell("", 3, cell, "10")
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                cnt += 1
                                MiveLix_IV.EditCell("", 2, cell, cnt)
                            End If


                        Case 6
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, "чистые cd", 0)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If

                            activ(17)
                            Dim crack As String = ""
                            ' The crack name is taken from column 8 when it starts with "crack",
                            ' and otherwise from column 9.
                            Dim n As String = MiveLix_IV.ReadTab("", 2, x, 8)
                            Dim o As String = MiveLix_IV.ReadTab("", 2, x, 9)
                            If Mid(n, 1, 5) = "crack" Then
                                crack += n
                            Else
                                crack += o
                            End If
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, crack, 0)
                            ' The name is read before the consume step because DelCell may remove
                            ' this row, and the price below is parsed from that name.
                            Dim d As String = MiveLix_IV.ReadCell("", 1, cell)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If
                            ' Worked example: "crack 35%" strips to 35 and pays 3500. A name
                            ' without a number after stripping makes CInt throw, which jumps to
                            ' the Catch.
                            Money(CInt(Replace(Replace(d, "%", ""), "crack ", "")) * 100)

                        Case 7
                            activ(3)
                            Dim h As Integer = 0
                            Dim h1 As String
                            Dim h2 As String
                            Try
                                h = MiveLix_IV.ReadTab("", 2, 1, 7)
                            Catch ex As Exception
                                h = 1
                            End Try
                            h *= 3
                            activ(17)
                            Dim crack As String = ""
                            h1 = MiveLix_IV.ReadTab("", 2, x, 8)
                            h2 = MiveLix_IV.ReadTab("", 2, x, 9)
                            If Mid(h1, 1, 5) = "crack" Then
                                crack += h1
                            Else
                                crack += h2
                            End If
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, crack, 0)
                            ' Same lookup as case 6, but the parsed percentage is multiplied by
                            ' 130. For "crack 35%" the payment is 4550.
                            Dim d As String = MiveLix_IV.ReadCell("", 1, cell)
                            If cell = 0 Or cell = -1 Then

                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If
                            Money(CInt(Replace(Replace(d, "%", ""), "crack ", "")) * 130)
                        Case 8
                            activ(17)
                            Dim a As Integer
                            a = MiveLix_IV.FindTab("", 3, x, "(#)", 0)
                            Dim item As String = ""
                            ' Replace removes every "(#) " in the entry, so "(#) 7" becomes
                            ' "хакерские программы 7".
                            item = "хакерские программы " & Replace(MiveLix_IV.ReadTab("", 3, x, a), "(#) ", "")
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, item, 0)
                            If cell = 0 Or cell = -1 Then
                                cell = MiveLix_IV.EditCell("", 1, 0, item)
                                MiveLix_IV.EditCell("", 2, cell, "1")
                                MiveLix_IV.EditCell("", 3, cell, "10")
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                cnt += 1
                                MiveLix_IV.EditCell("", 2, cell, cnt)
                            End If
                        Case 9
                            activ(17)
                            Dim a As Integer
                            ' As in case 5, the search uses "(#", but here the marker is removed
                            ' with Replace instead of Mid.
                            a = MiveLix_IV.FindTab("", 3, x, "(#", 0)
                            Dim item As String = ""
                            item = "сканер уязвимостей " & Replace(MiveLix_IV.ReadTab("", 3, x, a), "(#) ", "")
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, item, 0)
                            If cell = 0 Or cell = -1 Then
                                cell = MiveLix_IV.EditCell("", 1, 0, item)
                                MiveLix_IV.EditCell("", 2, cell, "1")
                                MiveLix_IV.EditCell("", 3, cell, "10")
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                cnt += 1
                                MiveLix_IV.EditCell("", 2, cell, cnt)
                            End If
                        Case 10
                            activ(17)
                            Dim a As Integer
                            a = MiveLix_IV.FindTab("", 3, x, "(#)", 0)
                            Dim item As String = ""
                            ' Exploit names keep the number after "exploit ". Case 11 later parses
                            ' that number back as part of its price.
                            item = "exploit " & Replace(MiveLix_IV.ReadTab("", 3, x, a), "(#) ", "")
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, item, 0)
                            If cell = 0 Or cell = -1 Then
                                cell = MiveLix_IV.EditCell("", 1, 0, item)
                                MiveLix_IV.EditCell("", 2, cell, "1")
                                MiveLix_IV.EditCell("", 3, cell, "10")
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                cnt += 1
                                MiveLix_IV.EditCell("", 2, cell, cnt)
                            End If
                        Case 11
                            ' Money_ adds up the numbers after the ingredient prefixes. Count_
                            ' weights them: an exploit counts 2, a scanner or hacker programs
                            ' counts 1.
                            Dim Money_ As Integer = 0
                            Dim Count_ As Integer = 0
                            activ(3)
                            ' Each section that finds its ingredient overwrites MoneyBoost, so the
                            ' last ingredient found sets the bonus.
                            Dim MoneyBoost As Integer = 0
                            activ(17)
                            Dim k As String = ""
                            Dim o As String = MiveLix_IV.ReadTab("", 2, x, 8)
                            Dim o1 As String = MiveLix_IV.ReadTab("", 2, x, 9)
                            ' Only columns 8 and 9 are inspected. Each column can match at most
                            ' one of the three prefixes, so at most two of the three sections find
                            ' an ingredient.
                            If Mid(o, 1, Len("exploit")) = "exploit" Then
                                k &= o
                                Try
                                    MoneyBoost = MiveLix_IV.ReadTab("", 2, 1, 7)
                                Catch ex As Exception
                                    MoneyBoost = 1
                                End Try
                                MoneyBoost *= 10
                            ElseIf Mid(o1, 1, Len("exploit")) = "exploit" Then
                                k &= o1
                                Try
                                    MoneyBoost = MiveLix_IV.ReadTab("", 2, 1, 7)
                                Catch ex As Exception
                                    MoneyBoost = 1
                                End Try
                                MoneyBoost *= 10
                            Else
                                ' With no exploit in either column, the jump skips straight to the
                                ' scanner section.
                                GoTo Scanner
                            End If
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, k, 0)
                            ' The number is parsed before the not-found check, so a missing
                            ' exploit row makes this line throw into the Catch.
                            Money_ += CInt(Replace(MiveLix_IV.ReadCell("", 1, cell), "exploit ", ""))
                            Count_ += 2
                            If cell = 0 Or cell = -1 Then
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If
                            activ(17)
' Each section reloads both columns because k is cleared and reused for the next ingredient name.
Scanner:                    k = ""
                            o = MiveLix_IV.ReadTab("", 2, x, 8)
                            o1 = MiveLix_IV.ReadTab("", 2, x, 9)
                            If Mid(o, 1, Len("сканер уязвимостей")) = "сканер уязвимостей" Then
                                k &= o
                                Try
                                    ' Scanner and hacker-program bonuses read column 8 of row 1,
                                    ' while the exploit bonus reads column 7. The multiplier is 5
                                    ' here and 3 in the next section.
                                    MoneyBoost = MiveLix_IV.ReadTab("", 2, 1, 8)
                                Catch ex As Exception
                                    MoneyBoost = 1
                                End Try
                                MoneyBoost *= 5
                            ElseIf Mid(o1, 1, Len("сканер уязвимостей")) = "сканер уязвимостей" Then
                                k &= o1
                                Try
                                    MoneyBoost = MiveLix_IV.ReadTab("", 2, 1, 8)
                                Catch ex As Exception
                                    MoneyBoost = 1
                                End Try
                                MoneyBoost *= 5
                            Else
                                GoTo HackerPrograms
                            End If
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, k, 0)
                            Money_ += CInt(Replace(MiveLix_IV.ReadCell("", 1, cell), "сканер уязвимостей ", ""))
                            Count_ += 1
                            If cell = 0 Or cell = -1 Then
                            Else
                                cnt = MiveLix_IV.ReadCell("", 2, cell)
                                If cnt = "1" Then
                                    MiveLix_IV.DelCell(cell)
                                Else
                                    cnt -= 1
                                    MiveLix_IV.EditCell("", 2, cell, cnt)
                                End If
                            End If
                            activ(17)
HackerPrograms:             k = ""
                            o = MiveLix_IV.ReadTab("", 2, x, 8)
                            o1 = MiveLix_IV.ReadTab("", 2, x, 9)
                            ' Checked last, so when a hacker program is found its bonus of column
                            ' 8 × 3 replaces any earlier one.
                            If Mid(o, 1, Len("хакерские программы")) = "хакерские программы" Then
                                k &= o
                                Try
                                    MoneyBoost = MiveLix_IV.ReadTab("", 2, 1, 8)
                                Catch ex As Exception
                                    MoneyBoost = 1
                                End Try
                                MoneyBoost *= 3
                            ElseIf Mid(o1, 1, Len("хакерские программы")) = "хакерские программы" Then
                                k &= o1
                                Try
                                    MoneyBoost = MiveLix_IV.ReadTab("", 2, 1, 8)
                                Catch ex As Exception
                                    MoneyBoost = 1
                                End Try
                                MoneyBoost *= 3
                            Else
                                GoTo Pay
                            End If
                            activ(16)
                            cell = MiveLix_IV.FindCell("", 1, k, 0)
                            ' Unlike the two sections above, this one checks the row first, so a
                            ' missing hacker-program row adds nothing instead of throwing.
                            If cell = 0 Or cell = -1 Then
                            Else
                                Money_ += CInt(Replace(MiveLix_IV.ReadCell("", 1, cell), "хакерские программы ", ""))
                                Count_ += 1
                                If cell = 0 Or cell = -1 Then
                                Else
                                    cnt = MiveLix_IV.ReadCell("", 2, cell)
                                    If cnt = "1" Then
                                        MiveLix_IV.DelCell(cell)
                                    Else
                                        cnt -= 1
                                        MiveLix_IV.EditCell("", 2, cell, cnt)
                                    End If
                                End If
                            End If

' Count_ is 0 only when no ingredient was consumed.
Pay:                        If Count_ = 0 Then Exit Select

                            ' If no ingredient was found, the Exit Select above ends the job unpaid;
                            ' Activa_OFF and the column 4 reset still run. Worked
                            ' example: an exploit 5 and a scanner 3, with column 8 at 2, give
                            ' Money_ 8 and Count_ 3. The payment is then (8 + 30) × 10 + 2 × 5 =
                            ' 390.
                            Money_ += Count_ * 10
                            Money(Money_ * 10 + MoneyBoost)


                        Case 12
                            Money(100)


                    End Select
                    ' This runs after every job, including one left early through Exit Select. The
                    ' slot's column 4 is then reset to "0".
                    Activa_OFF()
                    MiveLix_IV.EditCell("", 4, x, "0")
                Catch
                    ' Errors are logged with the last cell index and count. The slot stays idle
                    ' because Adir(x) was already set to -1.
                    LogError("error for dir_timer #" & cell & " w=" & cnt)
                End Try
            Else
                ' One tick is taken off a running slot. It is due on the tick after its count
                ' reaches 0.
                Adir(x) -= 1
            End If
NextSlot:
        Next

    End Sub


End Class
