' Handles the intake part of the form: it checks the energy percentages typed for carbohydrate,
' protein and fat, shows the day's totals held in totintag against per-nutrient limits, works out
' kcal for a chosen food amount and for a training entry, and adds diary entries through the
' Form10 dialog. Most text-box handlers parse their box as Double and exit quietly on bad input,
' so a half-typed number raises no error. Totals flow from totintag through showintag into the
' progress bars and text boxes, and resettotintag zeroes them. The data objects are handed on to
' Form15 when Button39 opens it.
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed unchanged to setnutrients whenever one of the energy-percentage boxes holds a valid
    ''' value.
    ''' </summary>
    Private phase As String
    ''' <summary>
    ''' Entry count quoted in the diary-limit message in makediaryentry and compared there with the
    ''' number of Dagbok entries.
    ''' </summary>
    Private Const historylimit As Integer = 999
    ''' <summary>
    ''' Handed to Form15, together with objCM and the connection, adapter and data set, when
    ''' Button39 opens it.
    ''' </summary>
    Private objDataView As DataView
    Private objCM As CurrencyManager

    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown25 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown26 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown27 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown28 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown29 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Checking enables NumericUpDown24 to NumericUpDown29. Unchecking disables them and refreshes
    ''' listview4 at once. After checking, the refresh waits for Button50.
    ''' </summary>
    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        If CheckBox14.Checked = True Then
            NumericUpDown24.Enabled = True
            NumericUpDown25.Enabled = True
            NumericUpDown26.Enabled = True
            NumericUpDown27.Enabled = True
            NumericUpDown28.Enabled = True
            NumericUpDown29.Enabled = True
        Else
            NumericUpDown24.Enabled = False
            NumericUpDown25.Enabled = False
            NumericUpDown26.Enabled = False
            NumericUpDown27.Enabled = False
            NumericUpDown28.Enabled = False
            NumericUpDown29.Enabled = False
            updatelistview4()
        End If
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        updatelistview4()
    End Sub

    Private Sub showlivsmedelsource()
        MsgBox("Delar av livsmedelsförteckningen innehåller information hämtad från Livsmedelsverkets livsmedelsdatabas, version 02.2.", MsgBoxStyle.Information, "Info")
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ' Each click flips the menu check mark and copies it to ShowToolTips, so the mark and the
        ' tab tooltips stay in step.
        MenuItem27.Checked = Not MenuItem27.Checked
        TabControl1.ShowToolTips = MenuItem27.Checked
    End Sub

    ''' <summary>
    ''' Opens Form10 filled in with the current date and time and the activity names from ComboBox2.
    ''' On OK it stores one diary row through addtodb6, then refreshes listview4 and the activity
    ''' list. A non-empty newactivity preselects that activity; an empty string leaves the combo box
    ''' text unset.
    ''' </summary>
    Private Sub makediaryentry(ByVal newactivity As String)
        Dim i, year, month, day, hour, minute As Integer
        Dim comment, actname, actval, diarydate As String
        Dim answer As Object

        If False And (getNbrOfEntries("Dagbok") >= historylimit) Then
            MsgBox("Den här versionen av Formfixaren tillåter bara " & historylimit & " inlägg i dagboken.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Versionsbegränsning")
            Exit Sub
        End If

        Dim tid As TimeSpan
        Dim Form10 As New Form10

        Button25.Enabled = False
        Form10.NumericUpDown2.Value = Today.Year
        Form10.NumericUpDown3.Value = Today.Month
        Form10.NumericUpDown4.Value = Today.Day
        Form10.NumericUpDown1.Value = Now.Hour
        Form10.NumericUpDown5.Value = Now.Minute
        ' Items are copied one by one into the dialog's own combo box, so it offers the same
        ' activities as ComboBox2.
        For i = 0 To ComboBox2.Items.Count - 1
            Form10.ComboBox1.Items.Add(ComboBox2.Items(i))
        Next
        If newactivity.Length > 0 Then Form10.ComboBox1.Text = newactivity
        answer = Form10.ShowDialog(Me)
        If answer = DialogResult.OK Then
            year = Convert.ToInt32(Form10.NumericUpDown2.Value)
            month = Convert.ToInt32(Form10.NumericUpDown3.Value)
            day = Convert.ToInt32(Form10.NumericUpDown4.Value)
            hour = Convert.ToInt32(Form10.NumericUpDown1.Value)
            minute = Convert.ToInt32(Form10.NumericUpDown5.Value)
            comment = Form10.TextBox1.Text
            actname = Form10.ComboBox1.Text
            actval = Form10.NumericUpDown6.Value

            ' The date is built as a string through mydateform. The time is kept separately as
            ' hours and minutes with zero seconds, so 18 and 5 give 18:05:00.
            diarydate = mydateform(year, month, day)
            tid = New System.TimeSpan(hour, minute, 0)
        End If

        ' diarydate and tid are set only on OK, so the database write must stay under the same
        ' test.
        If answer = DialogResult.OK Then
            'add entry
            addtodb6(diarydate, tid, actname, actval, comment)
            updatelistview4()
            getactivitiesfromdb()
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after both OK and cancel.
        Form10.Dispose()
    End Sub

    ''' <summary>
    ''' During startup the box is filled in code, so changes are ignored then. Empty or non-numeric
    ''' text also exits silently, which lets typing continue. Values outside 0 to 100 bring a
    ''' warning and are not applied; any other value recalculates through setnutrients(phase).
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        If (startup = True) Or (TextBox12.Text.Length = 0) Then Exit Sub
        Dim a As Double = 0
        Try
            a = CType(TextBox12.Text, Double)
        Catch ex As Exception
            Exit Sub
        End Try
        If (a > 100) Or (a < 0) Then
            MsgBox("Energiprocenten för ett enskilt näringsämne måste vara mellan 0 och 100!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Ogiltig E%")
            Exit Sub
        End If
        setnutrients(phase)
    End Sub

    ''' <summary>
    ''' Same checks as TextBox12_TextChanged, applied to the second energy percentage.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        If (startup = True) Or (TextBox13.Text.Length = 0) Then Exit Sub
        Dim a As Double = 0
        Try
            a = CType(TextBox13.Text, Double)
        Catch ex As Exception
            Exit Sub
        End Try
        If (a > 100) Or (a < 0) Then
            MsgBox("Energiprocenten för ett enskilt näringsämne måste vara mellan 0 och 100!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Ogiltig E%")
            Exit Sub
        End If
        setnutrients(phase)
    End Sub

    ''' <summary>
    ''' Same checks as TextBox12_TextChanged, applied to the third energy percentage.
    ''' </summary>
    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        If (startup = True) Or (TextBox14.Text.Length = 0) Then Exit Sub
        Dim a As Double = 0
        Try
            a = CType(TextBox14.Text, Double)
        Catch ex As Exception
            Exit Sub
        End Try
        If (a > 100) Or (a < 0) Then
            MsgBox("Energiprocenten för ett enskilt näringsämne måste vara mellan 0 och 100!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Ogiltig E%")
            Exit Sub
        End If
        setnutrients(phase)
    End Sub

    ''' <summary>
    ''' Reads the carbohydrate, protein and fat limits from TextBox1 to TextBox3 and compares them
    ''' with totintag(0), (1) and (2) in that order. If any limit box fails to parse, nothing is
    ''' shown. Each exceeded nutrient adds one line; for example, 1100 kcal of carbohydrate against
    ''' a 1000 limit reports 100 kcal over. The message box appears only if at least one limit was
    ''' passed.
    ''' </summary>
    Private Sub warnaboutintake()
        Dim maxfat, maxprot, maxcarb As Double
        Dim overstring As String

        Try
            maxcarb = CType(TextBox1.Text, Double)
            maxprot = CType(TextBox2.Text, Double)
            maxfat = CType(TextBox3.Text, Double)
        Catch ex As Exception
            Exit Sub
        End Try

        overstring = ""

        If totintag(0) > maxcarb Then overstring = overstring & "Du har överskridit ditt tillåtna dagliga intag av kolhydrater med " & Math.Round(totintag(0) - maxcarb, 2) & " kcal!" & vbNewLine
        If totintag(1) > maxprot Then overstring = overstring & "Du har överskridit ditt tillåtna dagliga intag av protein med " & Math.Round(totintag(1) - maxprot, 2) & " kcal!" & vbNewLine
        If totintag(2) > maxfat Then overstring = overstring & "Du har överskridit ditt tillåtna dagliga intag av fett med " & Math.Round(totintag(2) - maxfat, 2) & " kcal!"
        If overstring.Length > 0 Then MsgBox(overstring, , "Intagsöverskridning")
    End Sub

    Private Sub resettotintag()
        totintag(nutrient.carbs) = 0
        totintag(nutrient.protein) = 0
        totintag(nutrient.fat) = 0
    End Sub

    ''' <summary>
    ''' Shows today's intake against the day's limits in the "Dagens intag" group, in the unit that
    ''' RadioButton6 (kcal), RadioButton7 (gram) or RadioButton8 (%) selects.
    ''' </summary>
    Private Sub updateTotalIntag()
        ' Each call passes the nutrient's kcal total, its kcal limit from TextBox1 to TextBox3,
        ' its gram limit and its kcal-per-gram factor, plus the bar and the used and left boxes to
        ' fill.
        showintag(totintag(nutrient.carbs), CDbl(TextBox1.Text), carbs_g, carb_kcal, ProgressBar1, TextBox19, TextBox22)
        showintag(totintag(nutrient.protein), CDbl(TextBox2.Text), protein_g, prot_kcal, ProgressBar3, TextBox20, TextBox23)
        showintag(totintag(nutrient.fat), CDbl(TextBox3.Text), fat_g, fat_kcal, ProgressBar5, TextBox21, TextBox24)
        updateBarPanel1()
    End Sub

    ''' <summary>
    ''' share is the kcal total as a percentage of limitkcal, and it stays 0 when the limit is 0 to
    ''' avoid dividing by zero. With kcal 500, limitkcal 1000, limitg 250 and kcalperg 4, gram mode
    ''' shows 125 used and 125 left, percent mode shows 50 and 50, and kcal mode shows 500 and 500.
    ''' The bar shows share whatever unit is selected.
    ''' </summary>
    Private Sub showintag(ByVal kcal As Double, ByVal limitkcal As Double, ByVal limitg As Double, ByVal kcalperg As Double, ByVal bar As ProgressBar, ByVal used As TextBox, ByVal left As TextBox)
        Dim share As Double = 0
        If limitkcal <> 0 Then share = 100 * kcal / limitkcal
        If RadioButton7.Checked Then
            used.Text = Math.Round(kcal / kcalperg, 1)
            left.Text = Math.Round(limitg - kcal / kcalperg, 1)
        ElseIf RadioButton8.Checked Then
            used.Text = Math.Round(share, 1)
            left.Text = Math.Round(100 - share, 1)
        Else
            used.Text = Math.Round(kcal, 1)
            left.Text = Math.Round(limitkcal - kcal, 1)
        End If
        ' CInt rounds share to a whole number, and the clamp keeps it within the bar's Minimum and
        ' Maximum. Setting a ProgressBar value outside that range throws, so an intake over the
        ' limit fills the bar instead.
        bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, CInt(share)))
    End Sub

    ''' <summary>
    ''' A single handler serves all three unit buttons. It also runs for the button being unchecked,
    ''' so one switch redraws twice.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, RadioButton8.CheckedChanged
        updateTotalIntag()
    End Sub

    Private Sub TextBox46_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox46.TextChanged
        ' Refresh repaints the box before the recalculation runs.
        TextBox46.Refresh()
        updateselectedkcal()
    End Sub
    Private Sub TextBox47_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox47.TextChanged
        TextBox47.Refresh()
        updateselectedkcal()
    End Sub
    Private Sub TextBox48_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox48.TextChanged
        TextBox48.Refresh()
        updateselectedkcal()
    End Sub
    ''' <summary>
    ''' Scales the per-100 values in TextBox46 to TextBox48 by the amount in NumericUpDown3; for
    ''' example, 20 per 100 and an amount of 250 give 50. If any box fails to parse, the update
    ''' stops and earlier results stay in place.
    ''' </summary>
    Private Sub updateselectedkcal()
        Try
            Dim carb100 As Double = CType(TextBox46.Text, Double)
            Dim prot100 As Double = CType(TextBox47.Text, Double)
            Dim fat100 As Double = CType(TextBox48.Text, Double)
            TextBox28.Text = Math.Round(carb100 / 100 * NumericUpDown3.Value, 2)
            TextBox27.Text = Math.Round(prot100 / 100 * NumericUpDown3.Value, 2)
            TextBox26.Text = Math.Round(fat100 / 100 * NumericUpDown3.Value, 2)
            ' The total is built from the rounded gram figures just written to the boxes, not from
            ' the unrounded values, using carb_kcal, prot_kcal and fat_kcal per gram. For example,
            ' 10 g carbohydrate, 20 g protein and 5 g fat give 41 + 82 + 46.5 = 169.5 kcal.
            Dim tot As Double = CType(TextBox28.Text, Double) * carb_kcal + CType(TextBox27.Text, Double) * prot_kcal + CType(TextBox26.Text, Double) * fat_kcal
            TextBox44.Text = Math.Round(tot, 2)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Multiplies TextBox49 by NumericUpDown4 and divides by 60, so 600 and 30 give 300. Text that
    ''' does not parse leaves TextBox31 unchanged.
    ''' </summary>
    Private Sub updateselectedtrainkcal()
        Try
            Dim tot As Double = CType(TextBox49.Text, Double) * NumericUpDown4.Value / 60
            TextBox31.Text = Math.Round(tot, 2)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        updateselectedtrainkcal()
    End Sub
    Private Sub TextBox49_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox49.TextChanged
        TextBox49.Refresh()
        updateselectedtrainkcal()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        Dim percentcarb, percentprot, percentfat As Double
        ' A percentage box left empty or not a number is reported, and the dialog does not open.
        Try
            percentcarb = CType(TextBox12.Text, Double)
            percentprot = CType(TextBox13.Text, Double)
            percentfat = CType(TextBox14.Text, Double)
        Catch ex As Exception
            MsgBox("Energiprocenten för ett enskilt näringsämne måste vara mellan 0 och 100!", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Ogiltig E%")
            Exit Sub
        End Try

        ' The three percentages go to Form15's constructor, and the shared data objects go through
        ' setDBConnection before the modal dialog opens. Values outside 0 to 100 are passed on as
        ' they are.
        Dim Form15 As New Form15(percentcarb, percentprot, percentfat)
        Form15.setDBConnection(objConnection, objDataAdapter, objDataSet, objDataView, objCM)
        Form15.ShowDialog()
        Form15.Dispose()
    End Sub

End Class
