' Handles the main window's buttons, menu items and check boxes for the food, intake, training and
' weight pages. Most handlers change an in-memory figure, redraw its text box, write today's row
' under the date key from mydateform and refresh the matching list view. The figures are totintag
' (kcal of carbohydrate, protein and fat at indices 0, 1 and 2) and training_kcal. Form4, Form7
' and Form8 are shown modally, read only when they return OK, and disposed afterwards. Chart
' buttons copy a list view's first two columns into arrays for showdiagram, and three view menu
' items switch the tab strip between icon and text styles.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        loadfromdisk()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        shutdown()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        updatelistview2()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        updatelistview3()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' A cancelled InputBox also returns an empty string, so cancelling here ends up in the
        ' same warning as an empty name.
        Dim namn As String = InputBox("Livsmedlets namn:", "Nytt livsmedel")
        If namn = "" Then
            MsgBox("Livsmedlet måste ha ett namn!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Nytt livsmedel")
            Return
        End If
        ' The nutrients are given in grams per 100 g, as in the food list.
        Dim k As String = InputBox("Kolhydrater (g per 100 g):", "Nytt livsmedel")
        Dim p As String = InputBox("Protein (g per 100 g):", "Nytt livsmedel")
        Dim f As String = InputBox("Fett (g per 100 g):", "Nytt livsmedel")
        ' All three values must pass IsNumeric before any CDbl runs. This keeps a non-numeric
        ' entry from throwing during the conversion in the addtodb call.
        If Not (IsNumeric(k) And IsNumeric(p) And IsNumeric(f)) Then
            MsgBox("Ogiltigt näringsvärde!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Nytt livsmedel")
            Return
        End If
        addtodb(namn, CDbl(k), CDbl(p), CDbl(f))
        ' Refreshes the food list so the new item appears at once.
        updatelistview3()
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' The value box is editable only while the check box is ticked, and the kcal balance is
        ' recomputed in both states.
        If CheckBox3.Checked = True Then
            NumericUpDown5.Enabled = True
        Else
            NumericUpDown5.Enabled = False
        End If
        updatekcalIO()
    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        updatekcalIO()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        shutdown()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Shows the program title and version from apptitle and versionNbr in an information box.
        MsgBox(apptitle & " version " & versionNbr, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Om programmet")
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Opens the address in homepage through the shell, which normally means the default
        ' browser.
        System.Diagnostics.Process.Start(homepage)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        loadfromdisk()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        saveToDisk()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Button3 adds the amount and Button4 below subtracts it; both share adjustintag.
        adjustintag(1)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        adjustintag(-1)
    End Sub

    ''' <summary>
    ''' Adds (sign 1) or takes away (sign -1) the amount in TextBox18 of the nutrient in ComboBox1;
    ''' an amount in grams becomes kcal first. Today's Intag row follows, as in Button11_Click.
    ''' </summary>
    Private Sub adjustintag(ByVal sign As Integer)
        ' getmangd and getnutrient return -1 when the amount is not a number or no nutrient is
        ' chosen, so either sentinel stops the adjustment.
        Dim mangd As Double = getmangd()
        Dim n As Integer = getnutrient()
        If mangd = -1 Or n = -1 Then
            MsgBox("Ange en mängd i siffror och välj ett näringsämne!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Intagsjustering")
            Return
        End If
        ' Gram amounts are scaled by the nutrient's kcal per gram from getkcal. For example, 10 g
        ' at 4 kcal/g gives 40 kcal, and with sign -1 totintag(n) drops by 40.00.
        If getmangdunit() = "gram" Then mangd = mangd * getkcal(n)
        ' The amount is rounded to two decimals before it is added, so repeated adjustments do not
        ' pile up long fractions in totintag.
        totintag(n) += sign * System.Math.Round(mangd, 2)
        updateTotalIntag()
        ' The stored total is the sum of the three nutrient figures, e.g. 200 + 100 + 50 = 350
        ' kcal for today's date key.
        addtodb4(mydateform(Today.Year, Today.Month, Today.Day), totintag(0) + totintag(1) + totintag(2), totintag(0), totintag(1), totintag(2))
        updatelistview6()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Clears the in-memory intake and its per-item details, then overwrites today's stored row
        ' with zeros so the history agrees with the display.
        resettotintag()
        updateTotalIntag()
        details.Clear()
        addtodb4(mydateform(Today.Year, Today.Month, Today.Day), 0, 0, 0, 0)
        updatelistview6()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Zeroes today's training in memory and on screen, then stores 0 kcal for today and drops
        ' the activity details.
        resettraining()
        addtodb5(mydateform(Today.Year, Today.Month, Today.Day), training_kcal)
        updatelistview5()
        details2.Clear()
    End Sub

    Private Sub resettraining()
        ' Only the current day's figure is reset; older days stay in the stored history.
        training_kcal = 0
        TextBox35.Text = "0"
        updatekcalIO()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim form As New Form4()
        Dim answer As Object
        Dim activity As String
        Dim acost As String

        ' The dialog's fields are copied out only on OK.
        answer = form.ShowDialog(Me)
        If answer = DialogResult.OK Then
            activity = form.TextBox34.Text
            acost = form.NumericUpDown1.Value
        End If
        ' Abort skips storing entirely; any other result goes on to the numeric check before
        ' addtodb3 stores the activity and the list reloads.
        If answer <> DialogResult.Abort Then
            If IsNumeric(acost) Then
                addtodb3(activity, acost)
                updatelistview2()
            Else
                MsgBox("Ogiltig energiåtgång!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Ny träningsform")
            End If
        End If
        form.Dispose()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' Deleting a weight needs a selected row, so Button7 follows the selection count.
        If ListView1.SelectedIndices.Count = 0 Then
            Button7.Enabled = False
        Else
            Button7.Enabled = True
        End If
        ' With no selection, SelectedItems(0) throws and the empty Catch leaves both boxes as they
        ' were. With a selection, the date and weight land in TextBox36 and TextBox37 for
        ' Button7_Click.
        Try
            TextBox36.Text = ListView1.SelectedItems(0).Text
            TextBox37.Text = ListView1.SelectedItems(0).SubItems(1).Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim answer As Object

        ' The name in TextBox34 and the kcal/h in TextBox49 identify which activity delfromdb3
        ' removes.
        answer = MsgBox("Är du säker på att du vill radera denna träningsform: " + ControlChars.CrLf + _
               ControlChars.CrLf + TextBox34.Text + ", " + _
               TextBox49.Text + " kcal/h ?", _
               MsgBoxStyle.YesNo, "Radera träningsform")

        If answer = MsgBoxResult.Yes Then
            delfromdb3(TextBox34.Text, TextBox49.Text)
        End If
        ' The list reloads whether or not the deletion was confirmed.
        updatelistview2()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Recomputes TextBox31 for the selected activity and duration before its value is read.
        updateselectedtrainkcal()
        Dim kcal As Double = CDbl(TextBox31.Text)
        ' Rounding is for the message and the running total. For example, 123.456 becomes 123.46,
        ' but adddetail2 below receives the unrounded text value.
        kcal = Math.Round(kcal, 2)
        Dim answer As Object
        Try
            ' The confirmation is shown before the totals change, and any failure inside the Try
            ' returns before the diary question is asked.
            MsgBox("Lade till " + CStr(kcal) + _
                   " kcal '" + TextBox34.Text + "' till dagens träning.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, _
                   "Aktivitetregistrering")
            updatetraining(kcal)
            ' Today's row is overwritten with the new running total rather than appended, so one
            ' day keeps one training row.
            addtodb5(mydateform(Today.Year, Today.Month, Today.Day), training_kcal)
            updatelistview5()
            ' NumericUpDown4 holds the amount of activity, and it is stored with the name and kcal
            ' in the detail list.
            adddetail2(TextBox34.Text, NumericUpDown4.Value, CDbl(TextBox31.Text))
        Catch ex As Exception
            MsgBox("Det gick inte att lägga till aktiviteten", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Fel!")
            Return
        End Try
        answer = MsgBox("Vill du även göra ett inlägg i träningsdagboken för aktiviteten '" + TextBox34.Text + "'?" _
               , MsgBoxStyle.YesNo, "Dagboksinlägg")
        If answer = MsgBoxResult.Yes Then
            makediaryentry(TextBox34.Text)
        End If
        ' The diary list is refreshed whether or not an entry was made.
        updatelistview4()
    End Sub

    ''' <summary>
    ''' Redraws today's training without changing it and refreshes the kcal balance.
    ''' </summary>
    Private Sub updatetraining()
        ' Goes through Decimal.Round so the display shows at most two decimals of the Double
        ' total.
        TextBox35.Text = CStr(Decimal.Round(CDec(training_kcal), 2))
        updatekcalIO()
    End Sub

    ''' <summary>
    ''' Adds an amount to today's training and keeps the total at two decimals. For example, 100.123
    ''' + 50.456 = 150.579, which is stored and shown as 150.58.
    ''' </summary>
    Private Sub updatetraining(ByVal nrg As Double)
        training_kcal = training_kcal + nrg
        training_kcal = Math.Round(training_kcal, 2)
        TextBox35.Text = CStr(training_kcal)
        updatekcalIO()
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' Each menu item jumps to one tab; the menu order does not follow the page numbering
        ' (MenuItem13 opens TabPage2, MenuItem15 opens TabPage8).
        TabControl1.SelectedTab() = TabPage1
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        TabControl1.SelectedTab() = TabPage3
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        TabControl1.SelectedTab() = TabPage5
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        TabControl1.SelectedTab() = TabPage2
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        TabControl1.SelectedTab() = TabPage4
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        TabControl1.SelectedTab() = TabPage8
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        TabControl1.SelectedTab() = TabPage6
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        TabControl1.SelectedTab() = TabPage7
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        TabControl1.SelectedTab() = TabPage9
    End Sub

    Private Sub delete_training_item()
        ' Answering No returns before the empty Try block.
        If MsgBox("Är du säker?", MsgBoxStyle.YesNo, "Ta bort aktivitet") = MsgBoxResult.No Then
            Return
        End If
        Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim i As Integer
        ' Arrays are sized from the item count, so an empty list gives zero-length arrays and the
        ' loops do nothing.
        Dim xarr(ListView1.Items.Count - 1) As String
        Dim yarr(ListView1.Items.Count - 1) As Double

        For i = 0 To ListView1.Items.Count - 1
            ' Column 1 must parse as a number for every row, since CDbl runs on each weight.
            yarr(i) = CDbl(ListView1.Items(i).SubItems(1).Text)
        Next
        For i = 0 To ListView1.Items.Count - 1
            ' Column 0 supplies the x-axis labels, one per row, in list order.
            xarr(i) = ListView1.Items(i).SubItems(0).Text
        Next
        ' This title string is matched exactly in showdiagram to select the weight chart settings.
        showdiagram("Viktdiagram", xarr, yarr)
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' MenuItem20, MenuItem21 and MenuItem22 act as one radio group: each acts only when not
        ' already checked and then sets all three check marks.
        If Not MenuItem20.Checked Then
            TabControl1.DrawMode = TabDrawMode.Normal
            TabControl1.ImageList = imglist
            TabControl1.SizeMode = TabSizeMode.Fixed
            ' The icon list holds two sets nine entries apart. The shift is guarded on TabPage1
            ' sitting at index 0 so that choosing this style twice does not push the indices past
            ' the second set.
            If TabPage1.ImageIndex = 0 Then
                TabPage1.ImageIndex += 9
                TabPage2.ImageIndex += 9
                TabPage3.ImageIndex += 9
                TabPage4.ImageIndex += 9
                TabPage5.ImageIndex += 9
                TabPage6.ImageIndex += 9
                TabPage7.ImageIndex += 9
                TabPage8.ImageIndex += 9
                TabPage9.ImageIndex += 9
            End If
            MenuItem20.Checked = True
            MenuItem21.Checked = False
            MenuItem22.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the first icon set on fixed-size tabs, shifting the indices back by nine only if they
    ''' had been moved.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        If Not MenuItem22.Checked Then
            TabControl1.SizeMode = TabSizeMode.Normal
            TabControl1.SizeMode = TabSizeMode.Fixed
            TabControl1.ImageList = imglist

            ' This check is the reverse of the one in MenuItem20_Click, so the two styles can
            ' alternate without the indices drifting.
            If TabPage1.ImageIndex <> 0 Then
                TabPage1.ImageIndex -= 9
                TabPage2.ImageIndex -= 9
                TabPage3.ImageIndex -= 9
                TabPage4.ImageIndex -= 9
                TabPage5.ImageIndex -= 9
                TabPage6.ImageIndex -= 9
                TabPage7.ImageIndex -= 9
                TabPage8.ImageIndex -= 9
                TabPage9.ImageIndex -= 9
            End If

            MenuItem20.Checked = False
            MenuItem21.Checked = False
            MenuItem22.Checked = True
        End If
    End Sub


    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        If Not MenuItem21.Checked Then
            ' Text-only style: the tabs lose their images and size to their captions, while the
            ' image indices stay as they are for the icon styles.
            TabControl1.ImageList = Nothing
            TabControl1.SizeMode = TabSizeMode.Normal
            MenuItem20.Checked = False
            MenuItem21.Checked = True
            MenuItem22.Checked = False
        End If
    End Sub
    Private Sub shutdown()
        ' Close runs the form's closing events first; End then terminates the whole process.
        Me.Close()
        End
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Dim form As Form7 = New Form7
        Dim answer As Object
        Dim datefrom As String
        Dim kcalfromform As Integer
        Dim day, month, year As Integer
        ' The dialog opens with today's training and today's date so that OK without edits
        ' rewrites today's row.
        form.TextBox1.Text = TextBox35.Text
        form.NumericUpDown2.Value = Today.Year
        form.NumericUpDown3.Value = Today.Month
        form.NumericUpDown4.Value = Today.Day
        answer = form.ShowDialog(Me)

        If answer = DialogResult.OK Then
            year = CInt(form.NumericUpDown2.Value)
            month = CInt(form.NumericUpDown3.Value)
            day = CInt(form.NumericUpDown4.Value)
            ' CInt rounds the kcal text to a whole number. For example, "150.58" becomes 151.
            kcalfromform = CInt(form.TextBox1.Text)
            datefrom = mydateform(year, month, day)
        End If
        If answer = DialogResult.OK Then

            ' RadioButton1 selects storing the value for the date; otherwise that date's training
            ' row is deleted.
            If form.RadioButton1.Checked Then
                addtodb5(datefrom, kcalfromform)
                ' Only a change to today's date also updates training_kcal in memory. Other dates
                ' touch just the stored history.
                If datefrom = mydateform(Today.Year, Today.Month, Today.Day) Then
                    training_kcal = kcalfromform
                End If
            Else
                delfromdb5(datefrom)
                If datefrom = mydateform(Today.Year, Today.Month, Today.Day) Then
                    training_kcal = 0
                    details2.Clear()
                End If
            End If
            updatelistview5()
        End If
        ' Runs even on Cancel; it only redraws the current total.
        updatetraining()
        form.Dispose()
    End Sub

    Private Sub Button22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim form As Form8 = New Form8
        ' Passes the current intake so the dialog can start from today's figures.
        form.setkcal(totintag)
        Dim answer As Object
        Dim datefrom As String
        Dim total, carb, protein, fat As Double
        Dim day, month, year As Integer
        form.NumericUpDown2.Value = Today.Year
        form.NumericUpDown3.Value = Today.Month
        form.NumericUpDown4.Value = Today.Day
        answer = form.ShowDialog(Me)

        If answer = DialogResult.OK Then
            year = CInt(form.NumericUpDown2.Value)
            month = CInt(form.NumericUpDown3.Value)
            day = CInt(form.NumericUpDown4.Value)
            carb = CDbl(form.TextBox1.Text)
            protein = CDbl(form.TextBox2.Text)
            fat = CDbl(form.TextBox3.Text)
            ' The stored total is the sum of the three fields. For example, 200 + 100 + 50 gives
            ' 350.
            total = carb + protein + fat
            datefrom = mydateform(year, month, day)
        End If
        If answer = DialogResult.OK Then

            ' Same store-or-delete choice as Button27_Click, applied to the intake table.
            If form.RadioButton1.Checked Then
                addtodb4(datefrom, total, carb, protein, fat)
                ' Editing today's date also replaces the in-memory nutrient figures, keeping the
                ' display and the stored row in step.
                If datefrom = mydateform(Today.Year, Today.Month, Today.Day) Then
                    totintag(0) = carb
                    totintag(1) = protein
                    totintag(2) = fat
                    updateTotalIntag()
                End If
            Else
                delfromdb4(datefrom)
                If datefrom = mydateform(Today.Year, Today.Month, Today.Day) Then
                    resettotintag()
                    updateTotalIntag()
                    ' Deleting today's intake also drops its item details so they do not outlive
                    ' the cleared totals.
                    details.Clear()
                End If
            End If
            updatelistview6()
        End If
        form.Dispose()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Dim i As Integer
        Dim xarr(ListView5.Items.Count - 1) As String
        Dim yarr(ListView5.Items.Count - 1) As Double

        For i = 0 To ListView5.Items.Count - 1
            ' Reads the training history the same way as the weight chart: column 1 as kcal
            ' values, column 0 as labels.
            yarr(i) = CDbl(ListView5.Items(i).SubItems(1).Text)
        Next
        For i = 0 To ListView5.Items.Count - 1
            xarr(i) = ListView5.Items(i).SubItems(0).Text
        Next
        showdiagram("Träningsdiagram", xarr, yarr)
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Dim i As Integer
        Dim xarr(ListView6.Items.Count - 1) As String
        Dim yarr(ListView6.Items.Count - 1) As Double

        For i = 0 To ListView6.Items.Count - 1
            ' Column 1 here is the day's total kcal, so the chart shows totals rather than single
            ' nutrients.
            yarr(i) = CDbl(ListView6.Items(i).SubItems(1).Text)
        Next
        For i = 0 To ListView6.Items.Count - 1
            xarr(i) = ListView6.Items(i).SubItems(0).Text
        Next
        showdiagram("Intagsdiagram, kcal totalt", xarr, yarr)
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Dim head, text As String
        head = "Förbränningskrav"
        ' Wdiff at or below zero selects the text for losing weight; above zero selects the text
        ' for gaining weight. Both texts rest on 7000 kcal per kg.
        If Wdiff <= 0 Then
            text = "Förbränningskravet anger vad du måste typiskt förbränna för att uppnå den valda " + _
                   "viktnedgångstakten." + ControlChars.CrLf + ControlChars.CrLf + _
                   "Är grundförbränningen bortdragen från förbränningskravet kan summan bli negativ, vilket innebär att " + _
                   "du troligen redan förbränner mer än tillräckligt. " + ControlChars.CrLf + ControlChars.CrLf + _
                   "Talet är beräknat med utgång från det gängse antagandet att en viktförändring på 1 kg motsvarar " + _
                   "7000 kcal."
        Else
            text = "Maxförbränningen anger vad du typiskt får förbränna som mest för att uppnå den valda " + _
                    "viktuppgångstakten." + ControlChars.CrLf + ControlChars.CrLf + _
                    "Är grundförbränningen bortdragen från maxförbränningen kan summan bli negativ, vilket innebär att " + _
                    "du troligen redan överstigit den tillåtna dagsförbränningen." + ControlChars.CrLf + ControlChars.CrLf + _
                    "Talet är beräknat med utgång från det gängse antagandet att en viktförändring på 1 kg motsvarar " + _
                    "7000 kcal."
        End If
        showhelp(head, text)
    End Sub

    Private Sub showhelp(ByVal title As String, ByVal textstr As String)
        ' Delegates to the shared Helper module so all help texts use one display.
        Call Helper.showhelp(title, textstr)
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim head, text As String
        head = "Grundförbränning"
        text = "Med grundförbränning åsyftas den förbränning som sker i kroppen hela tiden, utan att någon " + _
               "större ansträngning eller träning utförs. " + ControlChars.CrLf + ControlChars.CrLf + _
               "Ett enkelt sätt att räkna ut ungefär hur många kcal din kropp kräver i total vila " + _
               "är att multiplicera din kroppsvikt med 24.[1] En vikt på 70kg innebär alltså en " + _
               "grundförbränning på ca 70 x 24 = 1680 kcal." + ControlChars.CrLf + ControlChars.CrLf + _
               "[1] Rytter, O., Rosell Y. (1995): 'Mat för Idrott', Effektiv produktion AB"
        showhelp(head, text)
    End Sub

    ''' <summary>
    ''' The title chooses which goal, reference list and extras the chart form gets. "Viktdiagram"
    ''' must match exactly, while the intake and diary titles only need to start with their prefix.
    ''' </summary>
    Private Sub showdiagram(ByVal title As String, ByVal xarr() As String, ByVal yarr() As Double)
        Dim diagramform As New Form6
        diagramform.setlook(title)
        Dim goalweight As Double
        Try
            If title = "Viktdiagram" Then
                ' This conversion runs before the IsNumeric check, so a non-numeric goal weight
                ' throws into the Catch and the chart falls back to the generic settings.
                goalweight = CDbl(TextBox16.Text)
                If IsNumeric(TextBox9.Text) And IsNumeric(TextBox16.Text) Then
                    diagramform.setlength(CDbl(TextBox9.Text))
                    diagramform.setgoalweight(CDbl(TextBox16.Text))
                Else
                    ' -1 tells the chart form that length and goal are not available.
                    diagramform.setlength(-1)
                    diagramform.setgoalweight(-1)
                End If

                diagramform.setref(ListView1)
            End If
            If title = "Träningsdiagram" Then
                goalweight = CDbl(TextBox32.Text)
            End If
            If title.StartsWith("Intagsdiagram") Then
                goalweight = CDbl(TextBox10.Text)
                diagramform.setref(ListView6)
                ' The three goal boxes are passed with CInt, so they must hold whole-number text
                ' or the Catch takes over.
                diagramform.setKPFgoals(CInt(TextBox1.Text), CInt(TextBox2.Text), CInt(TextBox3.Text))
            End If
            If title.StartsWith("Dagboksdiagram") Then
                diagramform.setref(ListView4)
                diagramform.disableGoal()
                ' Diary charts have no goal line, marked with -1 here and disableGoal above.
                goalweight = -1
            End If
        Catch ex As Exception
            ' On any conversion failure the chart is still shown, but under the title "Diagram"
            ' with goal 0.
            title = "Diagram"
            goalweight = 0
        End Try
        diagramform.setdata(title, goalweight, xarr, yarr)
        ' Show rather than ShowDialog, so several charts can stay open beside the main window.
        diagramform.Show()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        taketour()
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        taketour()
    End Sub

    Private Sub taketour()
        Dim form As Form9 = New Form9
        form.WindowState = FormWindowState.Normal
        ' The dialog's results are copied back however it was closed, replacing length, weight,
        ' goal weight, days and kcal on the main form.
        form.ShowDialog(Me)
        TextBox9.Text = CStr(form.length)
        TextBox8.Text = CStr(form.weight)
        TextBox16.Text = CStr(form.gweight)
        NumericUpDown1.Value = form.days
        TextBox11.Text = CStr(form.kcal)
        form.Dispose()
    End Sub

    Private Function firsttime() As Boolean
        ' Missing settings file means the program is running for the first time.
        If Not File.Exists(settingsfile) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub upgrade()
        ' Stub shown for functions this build does not provide.
        MsgBox("Den här versionen av Formfixaren stöder inte denna funktion.", _
                      MsgBoxStyle.OkOnly, "Versionsbegränsning")
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        updatelistview6()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        updatelistview5()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        If MsgBox("Är du säker?", MsgBoxStyle.YesNo, "Töm träningshistorik") = MsgBoxResult.No Then
            Return
        End If
        ' Empties the whole training history table before the optional reset of today.
        cleartable("Traning")
        If MsgBox("Vill du även nollställa dagens träning?", MsgBoxStyle.YesNo, "Töm träningshistorik") = _
            MsgBoxResult.Yes Then
            training_kcal = 0
            updatetraining()
            details2.Clear()
        End If
        ' Today's row is written back afterwards, either with the kept total or with zero, so the
        ' current day stays in the list after the table is emptied.
        addtodb5(mydateform(Today.Year, Today.Month, Today.Day), training_kcal)
        updatelistview5()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If MsgBox("Är du säker?", MsgBoxStyle.YesNo, "Töm intagshistorik") = MsgBoxResult.No Then
            Return
        End If
        ' Same pattern as Button35_Click, for the intake table.
        cleartable("Intag")

        If MsgBox("Vill du även nollställa dagens intag?", MsgBoxStyle.YesNo, "Töm intagshistorik") = _
           MsgBoxResult.Yes Then
            resettotintag()
            updateTotalIntag()
            details.Clear()
        End If

        ' The sum is built from the figures after the optional reset, so a declined reset stores
        ' today's current intake again.
        Dim sum As Double = totintag(0) + totintag(1) + totintag(2)
        Me.addtodb4(mydateform(Today.Year, Today.Month, Today.Day), sum, totintag(0), totintag(1), totintag(2))
        updatelistview6()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' Stores the weight typed in TextBox8 as today's measurement.
        If IsNumeric(TextBox8.Text) Then
            addtodb2(mydateform(Today.Year, Today.Month, Today.Day), CDbl(TextBox8.Text))
            updatelistview1()
            ' The chart, add and clear buttons are enabled only when db_unavail is not set.
            If Not db_unavail Then
                Button14.Enabled = True
                Button6.Enabled = True
                Button37.Enabled = True
            End If
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Cancel returns "", which stores nothing.
        Dim vikt As String = InputBox("Dagens vikt (kg):", "Ny viktmätning")
        ' Cancel returns "", which stores nothing.
        If vikt = "" Then Return
        If Not IsNumeric(vikt) Then
            MsgBox("Ogiltig vikt!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Ny viktmätning")
            Return
        End If
        ' Uses today's date key, the same key Button34_Click writes with.
        addtodb2(mydateform(Today.Year, Today.Month, Today.Day), CDbl(vikt))
        updatelistview1()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If MsgBox("Är du säker?", MsgBoxStyle.YesNo, "Ta bort viktmätning") = MsgBoxResult.No Then
            Return
        End If
        ' ListView1_SelectedIndexChanged keeps the selected date and weight in these two boxes.
        delfromdb2(TextBox36.Text, TextBox37.Text)
        updatelistview1()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If MsgBox("Är du säker?", MsgBoxStyle.YesNo, "Töm viktmätningar") = MsgBoxResult.No Then
            Return
        End If
        ' Removes every stored weight; the list reloads empty afterwards.
        cleartable("Viktdata")
        updatelistview1()
    End Sub

    Private Sub Label45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label45.Click

    End Sub

    ''' <summary>
    ''' TextBox12 to TextBox14 become editable only in the custom phases chosen by CheckBox4 or
    ''' CheckBox6.
    ''' </summary>
    Private Sub enableCustomE()
        TextBox12.ReadOnly = False
        TextBox13.ReadOnly = False
        TextBox14.ReadOnly = False
    End Sub

    Private Sub disableCustomE()
        TextBox12.ReadOnly = True
        TextBox13.ReadOnly = True
        TextBox14.ReadOnly = True
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' notamper blocks this handler while it is set, so code that sets the check boxes does not
        ' trigger phase changes.
        If notamper Then
            Return
        End If
        If CheckBox4.Checked = True Then
            ' Unticking the other two makes the phase check boxes exclusive. Their own
            ' CheckedChanged handlers may run as a result.
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            setphase("ANPASSAD DIET")
            updateTotalIntag()
            enableCustomE()
        Else
            ' Dropping the custom diet falls back to the plain diet only when neither other box is
            ' ticked; otherwise only the custom fields are locked.
            If (CheckBox1.Checked = False) And (CheckBox2.Checked = False) Then
                setphase("DIET")
                updateTotalIntag()
                disableCustomE()
            Else
                disableCustomE()
            End If
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If notamper Then
            Return
        End If
        ' Switches between the custom and plain normal phase and recomputes the intake display.
        ' The custom fields are editable only in the custom phase.
        If CheckBox6.Checked Then
            setphase("ANPASSAD NORMAL")
            updateTotalIntag()
            enableCustomE()
        Else
            setphase("NORMAL")
            updateTotalIntag()
            disableCustomE()
        End If
    End Sub
End Class
