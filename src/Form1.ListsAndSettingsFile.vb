' Fills the grids and list views of the form from database tables and keeps its status bar,
' diet-phase checkboxes and saved settings in step with them. Each list method first asks
' OpenConFillDSetCloseCon or a filter method for rows, then reads the shared objDataView or
' objDataSet and the db_unavail flag that those calls leave behind. saveToDisk and loadfromdisk
' share one plain-text line format in settingsfile, so their write and read orders must stay
' identical. Loading runs when the form opens and saving runs when it closes, and a load on a new
' day can reset the day's intake and training rows.
Imports System.IO
Imports System.IO.Path
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the second grid from the Motion table, optionally filtered by name, and binds the
    ''' name and a hidden Kcal box to the current row so the selection can drive the kcal fields.
    ''' </summary>
    Private Sub updatelistview2()
        If startup Then Exit Sub
        If CheckBox9.Checked = False Then
            OpenConFillDSetCloseCon("Motion")
        Else : Dim ss As String = "Namn LIKE '"
            If RadioButton11.Checked = True Then ss = ss & "%"
            ss = ss & TextBox41.Text.Replace("'", "''") & "%'"
            OpenConFillDSetCloseCon("Motion", ss)
        End If

        ' All binding below uses objDataView, so it is skipped when the fill reported the database
        ' unavailable.
        If Not db_unavail Then
            ExtendedDataGrid2.DataSource = objDataView

            ' Buttons start disabled and are re-enabled below only when the grid has a current
            ' row.
            Button18.Enabled = False
            Button19.Enabled = False
            Button20.Enabled = False

            TextBox34.Text = ""
            TextBox31.Text = ""

            TextBox34.DataBindings.Clear()
            TextBox34.DataBindings.Add(New Binding("Text", objDataView, "Namn"))
            TextBox49.Visible = True 'viktigt annars fastnar fälten(av någon anledning)!!
            TextBox49.DataBindings.Clear()
            TextBox49.DataBindings.Add(New Binding("Text", objDataView, "Kcal"))
            TextBox49.Visible = False

            ' CurrentRowIndex is negative when the filtered view has no rows.
            If ExtendedDataGrid2.CurrentRowIndex < 0 Then
                Button18.Enabled = False
                Button19.Enabled = False
                Button20.Enabled = False
                NumericUpDown4.Enabled = False
            Else
                Button18.Enabled = True
                Button19.Enabled = True
                Button20.Enabled = True
                NumericUpDown4.Enabled = True
            End If

            ' Select(0) throws on an empty grid; the empty Catch then leaves TextBox31 blank and
            ' skips the kcal update.
            Try
                ExtendedDataGrid2.Select(0)
                ' TextBox31 is not bound, so it gets a copy of the bound Kcal value rather than a
                ' live link to the row.
                TextBox31.Text = TextBox49.Text()
                'updating the trainkcal textbox.
                updateselectedtrainkcal()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the first grid from the Mat table, optionally filtered by name, and copies the
    ''' row's Kolhydrater, Protein and Fett values out through hidden bound text boxes.
    ''' </summary>
    Private Sub updatelistview3()
        If startup Then Exit Sub

        If CheckBox8.Checked = False Then
            OpenConFillDSetCloseCon("Mat")
        Else : Dim ss As String = "Namn LIKE '"
            If RadioButton10.Checked = True Then ss = ss & "%"
            ss = ss & TextBox40.Text.Replace("'", "''") & "%'"
            OpenConFillDSetCloseCon("Mat", ss)
        End If

        If Not db_unavail Then
            Try
                ' Setting the source to Nothing first makes the following assignment a real change
                ' even when objDataView is the same object as before.
                ExtendedDataGrid1.DataSource = Nothing
                ExtendedDataGrid1.DataSource = objDataView
            Catch
                MsgBox("Livsmedellistan uppdaterades inte korrekt. Du bör spara och starta om programmet.")
            End Try

            ' Disables the row buttons and clears the shown values before rebinding, so nothing
            ' from a previous selection stays visible if binding fails.
            Button10.Enabled = False
            Button11.Enabled = False
            Button12.Enabled = False
            NumericUpDown3.Enabled = False
            Button39.Enabled = False

            TextBox25.Text = ""
            TextBox26.Text = ""
            TextBox27.Text = ""
            TextBox28.Text = ""
            TextBox44.Text = ""

            ' The hidden boxes are made visible while they are bound and hidden again after, in
            ' the same way as TextBox49 in updatelistview2.
            TextBox46.Visible = True
            TextBox47.Visible = True
            TextBox48.Visible = True

            Try
                TextBox25.DataBindings.Clear()
                TextBox25.DataBindings.Add(New Binding("Text", objDataView, "Namn"))

                TextBox46.DataBindings.Clear()
                TextBox46.DataBindings.Add(New Binding("Text", objDataView, "Kolhydrater"))

                TextBox47.DataBindings.Clear()
                TextBox47.DataBindings.Add(New Binding("Text", objDataView, "Protein"))

                TextBox48.DataBindings.Clear()
                TextBox48.DataBindings.Add(New Binding("Text", objDataView, "Fett"))
            Catch
                MsgBox("Livsmedellistan uppdaterades inte korrekt. Du bör spara och starta om programmet.")
            End Try

            TextBox46.Visible = False
            TextBox47.Visible = False
            TextBox48.Visible = False

            ' Enables the row buttons and amount control only when a row is current; Button39 is
            ' enabled regardless whenever the database was reachable.
            If ExtendedDataGrid1.CurrentRowIndex < 0 Then
                Button10.Enabled = False
                Button11.Enabled = False
                Button12.Enabled = False
                NumericUpDown3.Enabled = False
            Else
                Button10.Enabled = True
                Button11.Enabled = True
                Button12.Enabled = True
                NumericUpDown3.Enabled = True
            End If

            Button39.Enabled = True
            Try
                ExtendedDataGrid1.Select(0)

                ' Copies carbohydrate, protein and fat into TextBox28, TextBox27 and TextBox26 in
                ' that order.
                TextBox28.Text = TextBox46.Text
                TextBox27.Text = TextBox47.Text
                TextBox26.Text = TextBox48.Text

                'updating the kcal textbox.
                updateselectedkcal()
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refills ListView4 from the Dagbok table in one of four ways chosen by CheckBox10 and
    ''' CheckBox14, then rebuilds its columns and rows.
    ''' </summary>
    Private Sub updatelistview4()
        ' The entry count is shown before the availability check, so it is updated even when the
        ' list itself is not refilled.
        TextBox45.Text = getNbrOfEntries("Dagbok") & " poster"
        If db_unavail Then Exit Sub

        ' CheckBox10 off gives the whole table or filterDiaryData; CheckBox10 on gives an activity
        ' match on ComboBox2 or filterdiarydata2, depending on CheckBox14.
        If CheckBox10.Checked = False Then
            If CheckBox14.Checked = False Then
                OpenConFillDSetCloseCon("Dagbok")
            Else : filterDiaryData()
            End If

            If db_unavail Then Exit Sub
        Else
            If CheckBox14.Checked = False Then
                ' The LIKE pattern has no wildcard, so it matches only activities equal to the
                ' chosen text.
                Dim ss As String = "Aktivitet LIKE '" & ComboBox2.Text.Replace("'", "''") & "'"
                OpenConFillDSetCloseCon("Dagbok", ss)
            Else : filterdiarydata2()
            End If

            If db_unavail Then Exit Sub
        End If
        ' ListView.Clear removes columns as well as items, so the columns are added again on every
        ' refresh.
        ListView4.Clear()
        ListView4.BackColor = Color.White

        ' Column widths are fractions of the control width adding up to 0.95, e.g. width 800 gives
        ' 120, 80, 160, 80 and 320 pixels.
        ListView4.Columns.Add("Datum", CInt(ListView4.Width * 0.15), HorizontalAlignment.Left)
        ListView4.Columns.Add("Tid", CInt(ListView4.Width * 0.1), HorizontalAlignment.Left)
        ListView4.Columns.Add("Aktivitet", CInt(ListView4.Width * 0.2), HorizontalAlignment.Left)
        ListView4.Columns.Add("Värde", CInt(ListView4.Width * 0.1), HorizontalAlignment.Left)
        ListView4.Columns.Add("Kommentar", CInt(ListView4.Width * 0.4), HorizontalAlignment.Left)

        ListView4.View = View.Details

        Dim count As Integer = 0
        Dim myRow As DataRow
        For Each myRow In objDataSet.Tables(0).Rows
            Dim objListViewItem As ListViewItem
            objListViewItem = New ListViewItem(CStr(myRow.Item("Datum")))

            ' Only the first five characters of the time are shown, e.g. 08:30:00 becomes 08:30;
            ' Substring throws if the stored text is shorter.
            If myRow.Item("Tid") IsNot DBNull.Value Then
                Dim s As String = CStr(myRow.Item("Tid"))
                s = s.Substring(0, 5)
                objListViewItem.SubItems.Add(s)
            End If
            If myRow.Item("Aktivitet") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("Aktivitet")))
            If myRow.Item("Varde") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("Varde")))
            If myRow.Item("Inlagg") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("Inlagg")))

            count += 1
            If False And count > historylimit Then Exit For

            ListView4.Items.Add(objListViewItem)
        Next 'myRow

        PictureBox1.Visible = False
        Button26.Enabled = True
        Button24.Enabled = True
        CheckBox10.Enabled = True
        CheckBox14.Enabled = True

        ' Button41 is enabled only while the activity filter is on and at least one row was
        ' listed.
        If ListView4.Items.Count > 0 And CheckBox10.Checked = True Then
            Button41.Enabled = True
        Else : Button41.Enabled = False
        End If

        ListView4.Focus()
    End Sub

    ''' <summary>
    ''' Refills ListView5 with date and kcal from Traning, either filtered by filterTraningData or
    ''' the whole table, depending on CheckBox11.
    ''' </summary>
    Private Sub updatelistview5()
        If CheckBox11.Checked Then
            filterTraningData()
        Else : OpenConFillDSetCloseCon("Traning")
        End If

        If db_unavail Then Exit Sub

        ListView5.Clear()
        ListView5.BackColor = Color.White

        ' CInt rounds a half to the even integer, so a width of 301 gives a Datum column of 150.
        ListView5.Columns.Add("Datum", CInt(ListView5.Width / 2), HorizontalAlignment.Left)
        ListView5.Columns.Add("Kcal", CInt(ListView5.Width / 4), HorizontalAlignment.Left)
        ListView5.View = View.Details

        Dim count As Integer = 0
        Dim myRow As DataRow
        For Each myRow In objDataSet.Tables(0).Rows
            Dim objListViewItem As ListViewItem
            objListViewItem = New ListViewItem(CStr(myRow.Item("Datum")))

            If myRow.Item("Kcal") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("Kcal")))

            count += 1
            If False And count > historylimit Then Exit For

            ListView5.Items.Add(objListViewItem)
        Next 'myRow

        ' Re-enables the buttons and the filter checkbox only after a successful load; an
        ' unavailable database returns earlier and leaves them as they were.
        Button27.Enabled = True
        Button29.Enabled = True
        Button35.Enabled = True
        CheckBox11.Enabled = True
        ListView5.Focus()
    End Sub

    ''' <summary>
    ''' Refills ListView6 from Intag, either filtered by filterIntagData or the whole table, showing
    ''' date, kcal and the K, P and F columns under the Kolhydrater, Protein and Fett headings.
    ''' </summary>
    Private Sub updatelistview6()
        If CheckBox12.Checked Then
            filterIntagData()
        Else : OpenConFillDSetCloseCon("Intag")
        End If

        If db_unavail Then Exit Sub

        ListView6.Clear()
        ListView6.BackColor = Color.White

        ' Widths add up to 0.9 of the control, e.g. width 1000 gives 200, 150, 250, 150 and 150.
        ListView6.Columns.Add("Datum", CInt(ListView6.Width * 0.2), HorizontalAlignment.Left)
        ListView6.Columns.Add("Kcal", CInt(ListView6.Width * 0.15), HorizontalAlignment.Left)
        ListView6.Columns.Add("Kolhydrater", CInt(ListView6.Width * 0.25), HorizontalAlignment.Left)
        ListView6.Columns.Add("Protein", CInt(ListView6.Width * 0.15), HorizontalAlignment.Left)
        ListView6.Columns.Add("Fett", CInt(ListView6.Width * 0.15), HorizontalAlignment.Left)
        ListView6.View = View.Details

        Dim count As Integer = 0
        Dim myRow As DataRow
        For Each myRow In objDataSet.Tables(0).Rows
            Dim objListViewItem As ListViewItem
            objListViewItem = New ListViewItem(CStr(myRow.Item("Datum")))

            If myRow.Item("Kcal") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("Kcal")))
            If myRow.Item("K") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("K")))
            If myRow.Item("P") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("P")))
            If myRow.Item("F") IsNot DBNull.Value Then _
                objListViewItem.SubItems.Add(CStr(myRow.Item("F")))

            count += 1
            If False And count > historylimit Then Exit For

            ListView6.Items.Add(objListViewItem)
        Next 'myRow

        Button22.Enabled = True
        Button28.Enabled = True
        Button36.Enabled = True
        CheckBox12.Enabled = True
        ListView6.Focus()
    End Sub



    Private Sub sorttable()
    End Sub

    ''' <summary>
    ''' Writes phase, food kcal against the limit in TextBox10, and training kcal into the first
    ''' status bar panel.
    ''' </summary>
    Private Sub updateBarPanel1()
        Try
            ' Food kcal is the sum of the three totintag entries, e.g. 1200, 300 and 200 give
            ' 1700, shown as 1700/2000 when TextBox10 holds 2000.
            Dim kcal_in As Double = totintag(0) + totintag(1) + totintag(2)
            ' CDbl throws on empty or non-numeric text, and the empty Catch then leaves the panel
            ' as it was.
            Dim kcal_max_in As Double = CDbl(TextBox10.Text)

            setbarpanel(0, " Fas: " & phase & "   Kcal in (mat): " & kcal_in & "/" & kcal_max_in & "   Kcal ut (träning): " & TextBox35.Text & "/" & TextBox32.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' nr indexes StatusBar1.Panels directly, so a value outside the panel count throws.
    ''' </summary>
    Private Sub setbarpanel(ByVal nr As Integer, ByVal str As String)
        StatusBar1.Panels(nr).Text = str
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        updateBarPanel1()
    End Sub

    ''' <summary>
    ''' On first use offers the guide, otherwise offers to load the settings file; loading is never
    ''' automatic at start-up.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If firsttime() Then
            If MessageBox.Show("Om detta är första gången du använder Formfixaren rekommenderar jag att du tittar på kom igång-guiden. Vill du göra det?", apptitle, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                taketour()
            End If
        Else
            If MessageBox.Show("Vill du ladda in dina sparade data?", apptitle, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                loadfromdisk()
            End If
        End If

        imglist = TabControl1.ImageList

    End Sub

    ''' <summary>
    ''' Keeps CheckBox1, CheckBox2 and CheckBox4 mutually exclusive and falls back to the DIET phase
    ''' when none is checked; notamper lets code set the boxes without these side effects.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If notamper Then Exit Sub

        If CheckBox2.Checked = True Then
            ' Clearing CheckBox1 here runs its handler, which sees CheckBox2 still checked and so
            ' does not switch back to DIET; the phase is set once, below.
            CheckBox1.Checked = False
            CheckBox4.Checked = False
            setphase("LÅGKOLHYDRATSDIET")
            updateTotalIntag()
        Else
            If CheckBox1.Checked = False And CheckBox4.Checked = False Then
                setphase("DIET")
                updateTotalIntag()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the CheckBox2 handler, with CheckBox1 choosing the KETODIET phase.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If notamper Then Exit Sub
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            CheckBox4.Checked = False
            setphase("KETODIET")
            updateTotalIntag()
        Else
            If CheckBox2.Checked = False And CheckBox4.Checked = False Then
                setphase("DIET")
                updateTotalIntag()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes all settings to settingsfile one value per line in a fixed order that loadfromdisk
    ''' reads back position by position.
    ''' </summary>
    Private Sub saveToDisk()
        Dim i As Integer
        Dim j As Integer
        Dim objStreamWriter As StreamWriter

        Try
            ' CreateText replaces any existing file, so the file holds only what this run writes.
            objStreamWriter = File.CreateText(settingsfile)
            ' Line order: date as yyyyMMdd, three totintag values, five field values, fifteen 0/1
            ' flags, training_kcal, a CheckBox3 flag and NumericUpDown5, which is 27 lines before
            ' the lists.
            objStreamWriter.WriteLine(Today.ToString("yyyyMMdd"))

            objStreamWriter.WriteLine(totintag(0))
            objStreamWriter.WriteLine(totintag(1))
            objStreamWriter.WriteLine(totintag(2))

            objStreamWriter.WriteLine(TextBox9.Text)
            objStreamWriter.WriteLine(TextBox8.Text)
            objStreamWriter.WriteLine(TextBox16.Text)
            objStreamWriter.WriteLine(NumericUpDown2.Value)
            objStreamWriter.WriteLine(TextBox11.Text)

            objStreamWriter.WriteLine(booltoint(CheckBox1.Checked))
            objStreamWriter.WriteLine(booltoint(CheckBox2.Checked))
            objStreamWriter.WriteLine(booltoint(CheckBox4.Checked))
            objStreamWriter.WriteLine(booltoint(CheckBox5.Checked))
            objStreamWriter.WriteLine(booltoint(CheckBox6.Checked))
            objStreamWriter.WriteLine(booltoint(CheckBox7.Checked))
            objStreamWriter.WriteLine(booltoint(RadioButton4.Checked))
            objStreamWriter.WriteLine(booltoint(RadioButton5.Checked))
            objStreamWriter.WriteLine(booltoint(RadioButton6.Checked))
            objStreamWriter.WriteLine(booltoint(RadioButton7.Checked))
            objStreamWriter.WriteLine(booltoint(RadioButton8.Checked))
            objStreamWriter.WriteLine(booltoint(MenuItem20.Checked))
            objStreamWriter.WriteLine(booltoint(MenuItem21.Checked))
            objStreamWriter.WriteLine(booltoint(MenuItem22.Checked))
            objStreamWriter.WriteLine(booltoint(MenuItem27.Checked))

            objStreamWriter.WriteLine(training_kcal)
            objStreamWriter.WriteLine(booltoint(CheckBox3.Checked))
            objStreamWriter.WriteLine(NumericUpDown5.Value)

            ' Each list is stored as a row count, a column count, then every row's strings in
            ' order, e.g. two rows of details take 2 + 10 lines.
            objStreamWriter.WriteLine(details.Count)
            objStreamWriter.WriteLine(5)
            For j = 0 To details.Count - 1
                Dim strings As String() = details(j)
                For i = 0 To strings.Length - 1
                    objStreamWriter.WriteLine(strings(i))
                Next
            Next

            objStreamWriter.WriteLine(details2.Count)
            objStreamWriter.WriteLine(3)
            For j = 0 To details2.Count - 1
                Dim strings As String() = details2(j)
                For i = 0 To strings.Length - 1
                    objStreamWriter.WriteLine(strings(i))
                Next
            Next
        Catch ex As Exception
            MsgBox("Det gick inte att spara dina inställningar!", MsgBoxStyle.Critical, "Spara inställningar")
            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
            Exit Sub
        End Try

        objStreamWriter.Close()
        MsgBox("Inställningarna sparades.", MsgBoxStyle.Information, "Spara inställningar")
    End Sub

    ''' <summary>
    ''' Booleans are stored as 1 or 0 so each flag is one short line.
    ''' </summary>
    Private Function booltoint(ByVal b As Boolean) As Integer
        If b = True Then Return 1
        Return 0
    End Function

    ''' <summary>
    ''' Any nonzero value counts as True, so a stored 2 also loads as checked.
    ''' </summary>
    Private Function inttobool(ByVal i As Integer) As Boolean
        If i = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Saves without asking when CheckBox7 is checked, otherwise asks; closing is never cancelled
    ''' here either way.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If CheckBox7.Checked Then
            saveToDisk()
        Else
            If MessageBox.Show("Spara ändringar?", apptitle, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                saveToDisk()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads settingsfile in the exact order saveToDisk writes it and applies each value as it is
    ''' read.
    ''' </summary>
    Private Sub loadfromdisk()
        Dim d As Double
        Dim i As Integer
        Dim j As Integer
        Dim objStreamReader As StreamReader

        Dim day As Integer
        Try
            ' If OpenText fails the reader stays Nothing, which the Catch checks before closing.
            objStreamReader = File.OpenText(settingsfile)

            day = CInt(objStreamReader.ReadLine)

            totintag(0) = CDbl(objStreamReader.ReadLine)
            totintag(1) = CDbl(objStreamReader.ReadLine)
            totintag(2) = CDbl(objStreamReader.ReadLine)

            TextBox9.Text = objStreamReader.ReadLine
            TextBox8.Text = objStreamReader.ReadLine
            TextBox16.Text = objStreamReader.ReadLine
            ' Setting a NumericUpDown Value outside its Minimum and Maximum throws, which ends the
            ' load through the Catch.
            NumericUpDown2.Value = CDec(objStreamReader.ReadLine)
            TextBox11.Text = objStreamReader.ReadLine

            ' Assigning Checked raises the CheckedChanged handlers above, which change the phase
            ' unless notamper is set.
            CheckBox1.Checked = inttobool(CInt(objStreamReader.ReadLine))
            CheckBox2.Checked = inttobool(CInt(objStreamReader.ReadLine))
            CheckBox4.Checked = inttobool(CInt(objStreamReader.ReadLine))
            CheckBox5.Checked = inttobool(CInt(objStreamReader.ReadLine))
            CheckBox6.Checked = inttobool(CInt(objStreamReader.ReadLine))
            CheckBox7.Checked = inttobool(CInt(objStreamReader.ReadLine))
            RadioButton4.Checked = inttobool(CInt(objStreamReader.ReadLine))
            RadioButton5.Checked = inttobool(CInt(objStreamReader.ReadLine))
            RadioButton6.Checked = inttobool(CInt(objStreamReader.ReadLine))
            RadioButton7.Checked = inttobool(CInt(objStreamReader.ReadLine))
            RadioButton8.Checked = inttobool(CInt(objStreamReader.ReadLine))
            MenuItem20.Checked = inttobool(CInt(objStreamReader.ReadLine))
            MenuItem21.Checked = inttobool(CInt(objStreamReader.ReadLine))
            MenuItem22.Checked = inttobool(CInt(objStreamReader.ReadLine))
            MenuItem27.Checked = inttobool(CInt(objStreamReader.ReadLine))

            ' The training value is held in d and applied only after the whole file has been read.
            d = CDbl(objStreamReader.ReadLine)
            CheckBox3.Checked = inttobool(CInt(objStreamReader.ReadLine))
            NumericUpDown5.Value = CInt(objStreamReader.ReadLine)

            Dim dims As Integer
            Dim cols As Integer

            ' The column count is read from the file, so each row array gets as many lines as that
            ' count says.
            dims = CInt(objStreamReader.ReadLine)
            cols = CInt(objStreamReader.ReadLine)
            details.Clear()
            For j = 0 To dims - 1
                Dim strings(cols - 1) As String
                For i = 0 To cols - 1
                    strings(i) = objStreamReader.ReadLine()
                Next
                details.Add(strings)
            Next

            dims = CInt(objStreamReader.ReadLine)
            cols = CInt(objStreamReader.ReadLine)
            details2.Clear()
            For j = 0 To dims - 1
                Dim strings(cols - 1) As String
                For i = 0 To cols - 1
                    strings(i) = objStreamReader.ReadLine()
                Next
                details2.Add(strings)
            Next

        Catch ex As Exception
            ' On any read or conversion error the values assigned before the failure stay in
            ' place; only the later steps are skipped.
            MsgBox("Det gick inte att ladda dina inställningar!", MsgBoxStyle.Critical, "Ladda inställningar")
            If objStreamReader IsNot Nothing Then objStreamReader.Close()
            Exit Sub
        End Try

        objStreamReader.Close()
        updateTotalIntag()
        ' training_kcal is zeroed before updatetraining receives the loaded value d.
        training_kcal = 0
        updatetraining(d)

        ' The date is stored as yyyyMMdd, so a file from any other day offers the reset.
        If day <> CInt(Today.ToString("yyyyMMdd")) Then
            If MsgBox("Det har blivit en ny dag. Vill du nollställa dina värden för dagens intag och träning (rekommenderas)?", MsgBoxStyle.YesNo, "Nollställning av dagsdata") = MsgBoxResult.Yes Then
                ' Accepting the reset zeroes the intake totals and both detail lists, adds zero
                ' rows for today through addtodb4 and addtodb5, and refreshes ListView6 and
                ' ListView5.
                resettotintag()
                updateTotalIntag()
                details.Clear()
                addtodb4(mydateform(Today.Year, Today.Month, Today.Day), 0, 0, 0, 0)
                updatelistview6()

                resettraining()
                addtodb5(mydateform(Today.Year, Today.Month, Today.Day), 0)
                details2.Clear()
                updatelistview5()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the kcal for the selected food when its amount changes, except during start-up.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        If startup Then Exit Sub
        updateselectedkcal()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

End Class 'Form1
