' Handles a diet and training form's diary list, the food and exercise removal dialogs, the help
' texts and the date-range filters for four data tables. Diary handlers reload the distinct
' activity names into ComboBox2 before redrawing ListView4, so the combo box holds the current
' names and a selected first name when the list is rebuilt. The removal dialogs return amounts
' that are subtracted from the shared totintag array or training_kcal and then written back under
' today's date. The query helpers fill the shared objDataSet, which getactivitiesfromdb and
' getNbrOfEntries read right after each call. Each date filter reads three NumericUpDown controls
' per bound (year, month, day), which setfilterDates prefills.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Leadit.ExtendedDataGrid
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


  Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
    ' While notamper is set the change is ignored, so the phase and the custom energy controls
    ' stay as they are.
    If notamper Then Return
    ' Checked switches to the custom bulk phase and enables the custom energy inputs; unchecked
    ' goes back to plain bulk and disables them, and the total intake is refreshed in both cases.
    If CheckBox5.Checked Then
      setphase("ANPASSAD BULK")
      updateTotalIntag()
      enableCustomE()
    Else
      setphase("BULK")
      updateTotalIntag()
      disableCustomE()
    End If
  End Sub

  Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
    Dim s1 As String = "Kostalternativ"
    Dim s2 As String = "Med kostalternativen kan du balansera kosten på olika sätt. Alternativen ändrar normen för energiprocentfördelningen av kolhydrater, protein och fett. De olika alternativen beskrivs nedan. " & vbCrLf & vbCrLf & "Lågkolhydrat = En kost med lite kolhydrater, enbart 10 energiprocent (E%)." & vbCrLf & vbCrLf & "Keto = En kost med största delen fett (70E%) och resten protein. Inga kolhydrater." & vbCrLf & vbCrLf & "Anpassad = Alternativet för dig som själv vill ange E% för de olika näringsämnena."
    showhelp(s1, s2)
  End Sub

  Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
    makediaryentry("")
  End Sub


  Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
    getactivitiesfromdb()
    updatelistview4()
    If db_unavail Then Return
  End Sub

  Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
    ' Answering No returns before the Dagbok table is touched.
    If MsgBox("Är du säker?", MsgBoxStyle.YesNo, "Töm dagboken") = MsgBoxResult.No Then Return
    cleartable("Dagbok")
    ' The old activity text is cleared first, because the emptied table yields no activity names
    ' for getactivitiesfromdb to put back.
    ComboBox2.Text = ""
    getactivitiesfromdb()
    updatelistview4()
  End Sub

  Private Sub ListView4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView4.SelectedIndexChanged
    ' The count is shown only briefly. It is cleared or overwritten with the entry's comment below.
    TextBox29.Text = ListView4.SelectedIndices.Count
    ' With nothing selected, every detail box is emptied and the delete button disabled, so
    ' Button25 can only act on an entry that is shown.
    If ListView4.SelectedIndices.Count = 0 Then
      TextBox29.Text = ""
      TextBox38.Text = ""
      TextBox39.Text = ""
      TextBox42.Text = ""
      TextBox43.Text = ""
      Button25.Enabled = False
      Return
    End If
    Button25.Enabled = True
    ' A row with fewer than five subitems makes SubItems throw an out-of-range exception, which is
    ' reported in a message box instead of escaping the handler.
    Try
      ' Column order in ListView4 is date, time, activity, value, comment.
      TextBox38.Text = ListView4.SelectedItems.Item(0).SubItems(0).Text  'Datum
      TextBox39.Text = ListView4.SelectedItems.Item(0).SubItems(1).Text  'Klocka
      TextBox29.Text = ListView4.SelectedItems.Item(0).SubItems(4).Text  'Kommentar
      TextBox42.Text = ListView4.SelectedItems.Item(0).SubItems(2).Text  'Aktivitet
      TextBox43.Text = ListView4.SelectedItems.Item(0).SubItems(3).Text  'Värde
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
    Dim resp = MsgBox("Är du säker på att du vill radera inlägget om " & TextBox42.Text & ", daterat " & TextBox38.Text & ", kl. " & TextBox39.Text & "?", MsgBoxStyle.YesNo, "Radera dagboksinlägg")
    If resp = MsgBoxResult.Yes Then
      ' The entry is identified by its date, time, activity and value as shown in the detail
      ' boxes.
      delfromdb6(TextBox38.Text, TextBox39.Text, TextBox42.Text, TextBox43.Text)
    End If
    ' The activities and the list are reloaded whatever the answer was.
    getactivitiesfromdb()
    updatelistview4()
  End Sub

  ''' <summary>
  ''' Stores one food row in details as five strings: name, portion in grams, then k, p and f;
  ''' Form11 later receives this list. The Doubles are turned into text with the current culture, so
  ''' a portion of 150.5 is stored as "150,5" under a Swedish culture.
  ''' </summary>
  Private Sub adddetail(ByVal mat As String, ByVal portionG As Double, ByVal k As Double, ByVal p As Double, ByVal f As Double)
    Dim deta(4) As String
    deta(0) = mat
    deta(1) = portionG
    deta(2) = k
    deta(3) = p
    deta(4) = f
    details.Add(deta)
  End Sub

  ''' <summary>
  ''' Stores one exercise row in details2 as name, session time and kcal, each as text; Form12
  ''' receives this list.
  ''' </summary>
  Private Sub adddetail2(ByVal namn As String, ByVal passtid As Double, ByVal kcal As Double)
    Dim deta2(2) As String
    deta2(0) = namn
    deta2(1) = passtid
    deta2(2) = kcal
    details2.Add(deta2)
  End Sub

  Private Sub removedetail(ByVal mat As String, ByVal portion As Double)

  End Sub

  Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click

    ' Form11 is shown modally on the food list and afterwards reports in delk, delp and delf how
    ' much of each part was removed.
    Dim f11 As New Form11(details)
    f11.ShowDialog()
    ' The totals are changed only if at least one of the three amounts is nonzero. Example:
    ' totintag of 800, 300, 400 and removed amounts of 100, 0, 50 give 700, 300, 350, so totenergy
    ' is 1350 for today's row.
    If Not ((f11.delk = 0) And (f11.delp = 0) And (f11.delf = 0)) Then
      totintag(0) -= f11.delk
      totintag(1) -= f11.delp
      totintag(2) -= f11.delf
      updateTotalIntag()
      Dim totenergy = totintag(0) + totintag(1) + totintag(2)
      addtodb4(mydateform(Today.Year, Today.Month, Today.Day), totenergy, totintag(0), totintag(1), totintag(2))
      updatelistview6()
    End If
    ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here, after
    ' its fields have been read.
    f11.Dispose()
  End Sub

  Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
    Dim f12 As New Form12(details2)
    f12.ShowDialog()
    ' The removed kcal is passed negated to updatetraining, and training_kcal is written for today
    ' only after that call has run.
    If f12.delkcal <> 0 Then
      updatetraining(-f12.delkcal)
      addtodb5(mydateform(Today.Year, Today.Month, Today.Day), training_kcal)
      updatelistview5()
    End If
    f12.Dispose()
  End Sub

  Private Sub extendedDataGrid1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtendedDataGrid1.CurrentCellChanged

  End Sub

  Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
    ' The radio buttons and TextBox40 form the ListView3 filter and are usable only while
    ' CheckBox8 is checked; the list is redrawn in both states.
    If CheckBox8.Checked Then
      RadioButton9.Enabled = True
      RadioButton10.Enabled = True
      TextBox40.Enabled = True
    Else
      RadioButton9.Enabled = False
      RadioButton10.Enabled = False
      TextBox40.Enabled = False
    End If
    updatelistview3()
  End Sub

  Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
    If CheckBox9.Checked Then
      RadioButton11.Enabled = True
      RadioButton12.Enabled = True
      TextBox41.Enabled = True
    Else
      RadioButton11.Enabled = False
      RadioButton12.Enabled = False
      TextBox41.Enabled = False
    End If
    updatelistview2()
  End Sub

  Private Sub TextBox40_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox40.TextChanged
    ' Each keystroke redraws ListView3, and focus is put back on the box so typing can go on after
    ' the refresh.
    updatelistview3()
    TextBox40.Focus()
  End Sub

  ''' <summary>
  ''' If RadioButton9 and RadioButton10 share a container, switching either one raises this event on
  ''' RadioButton10, so this one handler covers both choices.
  ''' </summary>
  Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
    updatelistview3()
  End Sub

  Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged

  End Sub

  Private Sub TextBox41_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox41.TextChanged
    updatelistview2()
    TextBox41.Focus()
  End Sub

  ''' <summary>
  ''' Same pattern as RadioButton10 for the ListView2 filter with RadioButton11 and RadioButton12.
  ''' </summary>
  Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
    updatelistview2()
  End Sub

  ''' <summary>
  ''' Returns column 1 of every ListView6 row as a Double, in display order. An empty list gives a
  ''' zero-length array, and a cell that is not a number makes CDbl throw.
  ''' </summary>
  Public Function getKarr() As Double()
    Dim Karr(ListView6.Items.Count - 1) As Double
    For i = 0 To ListView6.Items.Count - 1
      Karr(i) = CDbl(ListView6.Items(i).SubItems(1).Text)
    Next
    Return Karr
  End Function

  Public Function getKgoal() As Double
    ' Empty or non-numeric text in TextBox1 makes CDbl throw.
    Return CDbl(TextBox1.Text)
  End Function

  Private Sub TabPage9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage9.Click

  End Sub

  Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
    Dim i As Integer
    ' Labels are the entry dates from column 0, and values are the entries' values from column 3,
    ' which must be numeric, or CDbl throws.
    Dim labels(ListView4.Items.Count - 1) As String
    Dim values(ListView4.Items.Count - 1) As Double
    For i = 0 To ListView4.Items.Count - 1
      values(i) = CDbl(ListView4.Items(i).SubItems(3).Text)
    Next
    For i = 0 To ListView4.Items.Count - 1
      labels(i) = ListView4.Items(i).SubItems(0).Text
    Next
    ' The diagram title carries the activity currently chosen in ComboBox2.
    showdiagram("Dagboksdiagram, " & ComboBox2.Text, labels, values)
  End Sub

  Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
    ' Turning the filter on reloads the activity names; turning it off clears the chosen activity
    ' and disables the diagram button, and the list is redrawn either way.
    If CheckBox10.Checked Then
      ComboBox2.Enabled = True
      getactivitiesfromdb()
      updatelistview4()
    Else
      ComboBox2.Text = ""
      Button41.Enabled = False
      ComboBox2.Enabled = False
      updatelistview4()
    End If
  End Sub

  Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
    Dim s2 As String = "Inläggsfiltret låter dig visa enbart de dagboksinlägg som rör en viss aktivitet (t.ex. Aerobics)." & vbCrLf & vbCrLf & "När filtret används kan du dessutom klicka på Diagram-knappen för att grafiskt se dina prestationsvärden för aktiviteten vid olika tidpunkter."
    showhelp("Inläggsfilter", s2)
  End Sub

  Private Sub ExtendedDataGrid1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtendedDataGrid1.MouseDown
    ' A right click deselects the current row, if the list has one.
    If e.Button = MouseButtons.Right AndAlso ExtendedDataGrid1.CurrentRowIndex >= 0 Then
      ExtendedDataGrid1.UnSelect(ExtendedDataGrid1.CurrentRowIndex)
    End If
  End Sub

  Private Sub ExtendedDataGrid2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtendedDataGrid2.MouseDown
    ' Right click behaves as on ExtendedDataGrid1.
    If e.Button = MouseButtons.Right AndAlso ExtendedDataGrid2.CurrentRowIndex >= 0 Then
      ExtendedDataGrid2.UnSelect(ExtendedDataGrid2.CurrentRowIndex)
    End If
  End Sub

  Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
    Dim s1 As String = "Önskat matintag"
    Dim s2 As String = "Det önskade matintaget representerar hur många kcal (tusentals kalorier) som du vill äta per dag. Kom ihåg att ju mer mat du äter, desto fortare kommer din vikt att öka om du inte rör på dig eller tränar." & vbCrLf & vbCrLf
    ' The extra sentence is added only when Wdiff is nonzero.
    If Wdiff <> 0 Then s2 = s2 & "Förbränningsrekommendationen påverkas direkt av vad du anger här."
    showhelp(s1, s2)
  End Sub

  Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
    Dim s2 As String = Nothing
    ' A positive TextBox17 value selects the text about the most one may burn while still gaining
    ' weight; zero or below selects the text about the burn required for weight loss. Empty text
    ' makes CDbl throw.
    If CDbl(TextBox17.Text) > 0 Then
      s2 = s2 & "Förbränningsmax anger hur mycket du får förbränna som mest per dag för att ändå kunna öka i vikt i angiven takt."
    Else
      s2 = s2 & "Förbränningskravet anger hur mycket du måste förbränna per dag för att din viktnedgång skall kunna fortsätta i angiven takt."
    End If
    s2 = s2 & vbCrLf & vbCrLf & "Talet är beräknat med utgång från det gängse antagandet att en viktförändring på 1 kg motsvarar 7000 kcal."
    showhelp("Förbränning", s2)
  End Sub

  ''' <summary>
  ''' Fills ComboBox2 with the distinct Aktivitet values of Dagbok, skipping null values. If the
  ''' database is unavailable, the combo box stays empty.
  ''' </summary>
  Private Sub getactivitiesfromdb()
    ComboBox2.Items.Clear()
    OpenConFillDistinctDSetCloseCon("Dagbok", "Aktivitet")
    If db_unavail Then Return
    Dim s As String
    For Each drow As DataRow In objDataSet.Tables(0).Rows
      If Not (drow("Aktivitet") Is DBNull.Value) Then
        s = drow("Aktivitet")
        ComboBox2.Items.Add(s)
      End If
    Next
    ' The first name is chosen before Sorted is set, so it is the first in query order, not
    ' necessarily the first alphabetically.
    If ComboBox2.Items.Count > 0 Then ComboBox2.Text = ComboBox2.Items(0)
    ComboBox2.Sorted = True
  End Sub

  ''' <summary>
  ''' Runs a count query on the table and returns the first non-null value it finds, or -1 if the
  ''' result has no rows or only nulls. For Dagbok the count is also kept in nbrdiaryentries.
  ''' </summary>
  Private Function getNbrOfEntries(ByVal table As String) As Integer
    OpenConFillCountDSetCloseCon(table)
    ' Nothing becomes 0 for an Integer, so callers get 0 here rather than -1.
    If db_unavail Then Return Nothing
    Dim n As Integer = -1
    For Each drow As DataRow In objDataSet.Tables(0).Rows
      If Not (drow(0) Is DBNull.Value) Then n = drow(0)
      If n <> -1 Then Exit For
    Next
    If table = "Dagbok" Then nbrdiaryentries = n
    Return n
  End Function

  Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
    ' An empty activity text does not trigger a redraw.
    If ComboBox2.Text.Length > 0 Then updatelistview4()
  End Sub

  Private Sub ComboBox2_EnterPressed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
    If e.KeyChar = Chr(13) Then
      ' Marking the key as handled keeps Enter from being processed further by the combo box.
      e.Handled = True
      updatelistview4()
      ComboBox2.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Returns the last ComboBox2 item whose leading characters equal s, comparing case-sensitively,
  ''' or "" if none match. Example: with items "Aerobics" and "Aerobic step" and s = "Aer", both
  ''' match and the later item wins. An s longer than an item never matches that item, and an empty
  ''' s matches every item.
  ''' </summary>
  Private Function getMatchingActivity(ByVal s As String) As String
    Dim matcher As String = ""
    For i = 0 To ComboBox2.Items.Count - 1
      If s.Equals(CStr(ComboBox2.Items(i)).Substring(0, minlen(s.Length, ComboBox2.Items(i).length))) Then matcher = ComboBox2.Items(i)
    Next
    Return matcher
  End Function

  ''' <summary>
  ''' Returns the smaller of the two lengths, so Substring never reads past the end of the item.
  ''' </summary>
  Private Function minlen(ByVal a As Integer, ByVal b As Integer) As Integer
    If (a <= b) Then Return a
    Return b
  End Function

  Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
    saveToDisk()
  End Sub

  Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
    ' The mailto URI is handed to the shell, which opens the default mail program.
    System.Diagnostics.Process.Start("mailto:bugs@support.example")
  End Sub

  Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
    ' Checking only enables the intake date spinners; the filtered list is drawn when Button44 is
    ' clicked. Unchecking redraws ListView6 at once.
    If CheckBox12.Checked Then
      NumericUpDown12.Enabled = True
      NumericUpDown13.Enabled = True
      NumericUpDown14.Enabled = True
      NumericUpDown15.Enabled = True
      NumericUpDown16.Enabled = True
      NumericUpDown17.Enabled = True
    Else
      NumericUpDown12.Enabled = False
      NumericUpDown13.Enabled = False
      NumericUpDown14.Enabled = False
      NumericUpDown15.Enabled = False
      NumericUpDown16.Enabled = False
      NumericUpDown17.Enabled = False
      updatelistview6()
    End If
  End Sub

  Private Sub filterIntagData()
    ' Each bound is built as year/month/day from three spinners; for example year Y, month 3 and
    ' day 5 give "Y/3/5". The # marks make it a date literal in the Jet SQL condition, and the
    ' range includes both end dates.
    Dim s1 As String = NumericUpDown17.Value & "/" & NumericUpDown16.Value & "/" & NumericUpDown15.Value
    Dim s2 As String = NumericUpDown14.Value & "/" & NumericUpDown13.Value & "/" & NumericUpDown12.Value
    OpenConFillDSetCloseCon("Intag", "Datum >= #" & s1 & "# AND Datum <= #" & s2 & "#")  'execute SQL statement and show, or not

  End Sub

  Private Sub filterTraningData()
    ' Training range: spinners 11, 10 and 9 hold the start and 8, 7 and 6 the end.
    Dim s1 As String = NumericUpDown11.Value & "/" & NumericUpDown10.Value & "/" & NumericUpDown9.Value
    Dim s2 As String = NumericUpDown8.Value & "/" & NumericUpDown7.Value & "/" & NumericUpDown6.Value
    OpenConFillDSetCloseCon("Traning", "Datum >= #" & s1 & "# AND Datum <= #" & s2 & "#")  'execute SQL statement and show, or not
  End Sub

  Private Sub filterviktData()
    ' Weight range: spinners 23, 22 and 21 hold the start and 20, 19 and 18 the end.
    Dim s1 As String = NumericUpDown23.Value & "/" & NumericUpDown22.Value & "/" & NumericUpDown21.Value
    Dim s2 As String = NumericUpDown20.Value & "/" & NumericUpDown19.Value & "/" & NumericUpDown18.Value
    OpenConFillDSetCloseCon("Viktdata", "Datum >= #" & s1 & "# AND Datum <= #" & s2 & "#")  'execute SQL statement and show, or not
  End Sub

  Private Sub filterDiaryData()
    Dim s1 As String = NumericUpDown29.Value & "/" & NumericUpDown28.Value & "/" & NumericUpDown27.Value
    Dim s2 As String = NumericUpDown26.Value & "/" & NumericUpDown25.Value & "/" & NumericUpDown24.Value
    OpenConFillDSetCloseCon("Dagbok", "Datum >= #" & s1 & "# AND Datum <= #" & s2 & "#")  'execute SQL statement and show, or not
  End Sub

  Private Sub filterdiarydata2()
    Dim s1 As String = NumericUpDown29.Value & "/" & NumericUpDown28.Value & "/" & NumericUpDown27.Value
    Dim s2 As String = NumericUpDown26.Value & "/" & NumericUpDown25.Value & "/" & NumericUpDown24.Value
    ' Apostrophes in the activity name are doubled so the name stays inside the quoted literal;
    ' without wildcard characters in the name, LIKE matches the name exactly.
    OpenConFillDSetCloseCon("Dagbok", "Aktivitet LIKE '" & ComboBox2.Text.Replace("'", "''") & "' AND Datum >= #" & s1 & "# AND Datum <= #" & s2 & "#")  'execute SQL statement and show, or not
  End Sub

  Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
    updatelistview6()
  End Sub

  Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
    updatelistview5()
  End Sub

  Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
    ' Same pattern as CheckBox12, for the training spinners and ListView5, which Button48 redraws.
    If CheckBox11.Checked Then
      NumericUpDown6.Enabled = True
      NumericUpDown7.Enabled = True
      NumericUpDown8.Enabled = True
      NumericUpDown9.Enabled = True
      NumericUpDown10.Enabled = True
      NumericUpDown11.Enabled = True
    Else
      NumericUpDown6.Enabled = False
      NumericUpDown7.Enabled = False
      NumericUpDown8.Enabled = False
      NumericUpDown9.Enabled = False
      NumericUpDown10.Enabled = False
      NumericUpDown11.Enabled = False
      updatelistview5()
    End If
  End Sub

  ''' <summary>
  ''' Each range runs from January 1 of the current year to today.
  ''' </summary>
  Private Sub setfilterDates()
    ' In each group the first three spinners hold the start year, month and day and the next three
    ' the end, matching the order the filter routines read them.
    NumericUpDown11.Value = Today.Year
    NumericUpDown10.Value = 1
    NumericUpDown9.Value = 1
    NumericUpDown8.Value = Today.Year
    NumericUpDown7.Value = Today.Month
    NumericUpDown6.Value = Today.Day

    NumericUpDown17.Value = Today.Year
    NumericUpDown16.Value = 1
    NumericUpDown15.Value = 1
    NumericUpDown14.Value = Today.Year
    NumericUpDown13.Value = Today.Month
    NumericUpDown12.Value = Today.Day

    NumericUpDown23.Value = Today.Year
    NumericUpDown22.Value = 1
    NumericUpDown21.Value = 1
    NumericUpDown20.Value = Today.Year
    NumericUpDown19.Value = Today.Month
    NumericUpDown18.Value = Today.Day

    NumericUpDown29.Value = Today.Year
    NumericUpDown28.Value = 1
    NumericUpDown27.Value = 1
    NumericUpDown26.Value = Today.Year
    NumericUpDown25.Value = Today.Month
    NumericUpDown24.Value = Today.Day
  End Sub


  Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
    ' Same pattern for the weight spinners; ListView1 is redrawn on uncheck or by Button49.
    If CheckBox13.Checked Then
      NumericUpDown18.Enabled = True
      NumericUpDown19.Enabled = True
      NumericUpDown20.Enabled = True
      NumericUpDown21.Enabled = True
      NumericUpDown22.Enabled = True
      NumericUpDown23.Enabled = True
    Else
      NumericUpDown18.Enabled = False
      NumericUpDown19.Enabled = False
      NumericUpDown20.Enabled = False
      NumericUpDown21.Enabled = False
      NumericUpDown22.Enabled = False
      NumericUpDown23.Enabled = False
      updatelistview1()
    End If
  End Sub

  Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
    updatelistview1()
  End Sub

End Class
