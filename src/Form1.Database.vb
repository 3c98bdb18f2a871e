Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'Datadelar
    Dim objConnection As OleDbConnection
    Dim objDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Holds whatever the latest load put there. fillDSet replaces it on every call, and the insert
    ''' routines also set it to Nothing or a new set, so its contents are only valid right after a
    ''' load.
    ''' </summary>
    Dim objDataSet As DataSet
    ''' <summary>
    ''' Once an Open fails, every guarded routine returns at once, so the program runs on without
    ''' the database. The flag goes back to False only in fillDSet, after an Open succeeds there.
    ''' </summary>
    Dim db_unavail As Boolean

    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Keeps one Intag row per date. It removes any row for datum, inserts the new figures, reloads
    ''' Intag into objDataSet and then calls warnaboutintake. The caller passes totals for the whole
    ''' day, so the new row replaces the old one rather than adding to it.
    ''' </summary>
    Private Sub addtodb4(ByVal datum As String, ByVal kcal As Double, ByVal k As Double, ByVal p As Double, ByVal f As Double)
        If db_unavail = True Then
            Exit Sub
        End If

        ' The delete runs before this routine opens the connection. delfromdb4 opens and closes
        ' the same shared connection, and calling it after the Open below would find the
        ' connection already open.
        delfromdb4(datum)

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()
        objDataSet = New DataSet()

        ' A failed Open sets db_unavail and returns without a message or an exception, so the
        ' caller cannot tell that nothing was written.
        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "INSERT INTO Intag(Datum,Kcal,K,P,F)VALUES(?,?,?,?,?)"
        objCommand.CommandType = CommandType.Text

        ' OleDb binds parameters by their position, not by name. Each of the five parameters added
        ' here fills the matching ? in the INSERT, in order.
        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.Date
        objCommand.Parameters(0).Size = 50
        ' The date string is bound with DbType.Date, and the provider converts it. mydateform
        ' produces a text such as year/03/12.
        objCommand.Parameters(0).Value = datum

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(1).Direction = ParameterDirection.Input
        objCommand.Parameters(1).DbType = DbType.Double
        objCommand.Parameters(1).Size = 50
        objCommand.Parameters(1).Value = kcal

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(2).Direction = ParameterDirection.Input
        objCommand.Parameters(2).DbType = DbType.Double
        objCommand.Parameters(2).Size = 50
        objCommand.Parameters(2).Value = k

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(3).Direction = ParameterDirection.Input
        objCommand.Parameters(3).DbType = DbType.Double
        objCommand.Parameters(3).Size = 50
        objCommand.Parameters(3).Value = p

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(4).Direction = ParameterDirection.Input
        objCommand.Parameters(4).DbType = DbType.Double
        objCommand.Parameters(4).Size = 50
        objCommand.Parameters(4).Value = f

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objCommand = Nothing

        ' Reloads the table that was just changed, so objDataSet, objDataView and objCM show the
        ' new row. It also leaves objDataSet holding Intag for any code that reads it next.
        OpenConFillDSetCloseCon("Intag")

        warnaboutintake()

    End Sub

    ''' <summary>
    ''' Works like addtodb4, but for Traning: one row per date, replaced on each call, and the table
    ''' is reloaded afterwards. Nothing further is called after the reload.
    ''' </summary>
    Private Sub addtodb5(ByVal datum As String, ByVal kcal As Double)
        If db_unavail = True Then
            Exit Sub
        End If

        delfromdb5(datum)

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()
        objDataSet = New DataSet()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "INSERT INTO Traning (Datum,Kcal) VALUES(?,?)"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.Date
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(1).Direction = ParameterDirection.Input
        objCommand.Parameters(1).DbType = DbType.Int16
        objCommand.Parameters(1).Size = 50
        objCommand.Parameters(1).Value = kcal

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objCommand = Nothing

        OpenConFillDSetCloseCon("Traning")
    End Sub

    ''' <summary>
    ''' Unlike addtodb4 and addtodb5, this deletes nothing first, so one date can collect any number
    ''' of Dagbok rows. delfromdb6 removes a single row by matching all four of its key fields.
    ''' </summary>
    Private Sub addtodb6(ByVal datum As String, ByVal tid As TimeSpan, ByVal actname As String, ByVal actval As Double, ByVal str As String)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()
        objDataSet = New DataSet()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "INSERT INTO Dagbok (Datum,Tid,Aktivitet,Varde,Inlagg) VALUES(?,?,?,?,?)"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.Date
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(1).Direction = ParameterDirection.Input
        ' The TimeSpan is bound with DbType.Time, so only the time of day is passed for Tid.
        objCommand.Parameters(1).DbType = DbType.Time
        objCommand.Parameters(1).Size = 50
        objCommand.Parameters(1).Value = tid

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(2).Direction = ParameterDirection.Input
        objCommand.Parameters(2).DbType = DbType.String
        ' The two text columns are given a size of 255, while the other parameters use 50.
        objCommand.Parameters(2).Size = 255
        objCommand.Parameters(2).Value = actname

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(3).Direction = ParameterDirection.Input
        objCommand.Parameters(3).DbType = DbType.Double
        objCommand.Parameters(3).Size = 50
        objCommand.Parameters(3).Value = actval

        objCommand.Parameters.Add(New OleDbParameter())
        objCommand.Parameters(4).Direction = ParameterDirection.Input
        objCommand.Parameters(4).DbType = DbType.String
        objCommand.Parameters(4).Size = 255
        objCommand.Parameters(4).Value = str

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objCommand = Nothing

        OpenConFillDSetCloseCon("Dagbok")
    End Sub

    ''' <summary>
    ''' delfromdb reads TextBox25.Text itself, so it must run before the box is cleared. Clearing
    ''' the box then fires TextBox25_TextChanged, which disables the delete and add buttons. The
    ''' food list is refreshed whether or not the user confirmed.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim myresult As Object = MsgBox("Är du säker på att du vill radera maträtten '" & TextBox25.Text & "' ?", MsgBoxStyle.YesNo, "Radera maträtt")
        If myresult = MsgBoxResult.Yes Then
            delfromdb()
            TextBox25.Text = ""
        End If
        updatelistview3()
    End Sub

    ''' <summary>
    ''' Removes every Mat row whose Namn equals the text in TextBox25. Unlike the other delete
    ''' routines, it does not check db_unavail first, so it tries to open the connection even after
    ''' an earlier failure.
    ''' </summary>
    Private Sub delfromdb()

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Mat WHERE Namn = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.String
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = TextBox25.Text

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' Removes every Viktdata row for the date, whatever its weight. Here the date is bound as a
    ''' string, while the overload below binds it with DbType.Date.
    ''' </summary>
    Private Sub delfromdb2(ByVal datum As String)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Viktdata WHERE Datum = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.String
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' Removes only the rows that match both the date and the exact weight, so other weights logged
    ''' on the same day stay.
    ''' </summary>
    Private Sub delfromdb2(ByVal datum As String, ByVal vikt As String)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Viktdata WHERE Datum = ? AND Vikt = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.Date
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(1).Direction = ParameterDirection.Input
        objCommand.Parameters(1).DbType = DbType.Double
        objCommand.Parameters(1).Size = 50
        ' CDbl reads the weight text with the current culture, so the decimal separator must match
        ' the user's settings.
        objCommand.Parameters(1).Value = CDbl(vikt)

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' A Motion row is removed only when both Namn and Kcal match. Two forms with the same name but
    ''' different kcal are kept apart.
    ''' </summary>
    Private Sub delfromdb3(ByVal trform As String, ByVal kcal As String)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Motion WHERE Namn = ? AND Kcal = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.String
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = trform

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(1).Direction = ParameterDirection.Input
        objCommand.Parameters(1).DbType = DbType.Double
        objCommand.Parameters(1).Size = 50
        objCommand.Parameters(1).Value = CDbl(kcal)

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears the date's Intag row. addtodb4 calls it to keep one row per day.
    ''' </summary>
    Private Sub delfromdb4(ByVal datum As String)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Intag WHERE Datum = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.String
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()

    End Sub

    ''' <summary>
    ''' Deletes every row of table t. The name is joined straight into the SQL, so t must be a bare
    ''' table name. Unlike most routines here, it does not check db_unavail first.
    ''' </summary>
    Private Sub cleartable(ByVal t As String)
        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM " & t
        objCommand.CommandType = CommandType.Text

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' The Traning counterpart of delfromdb4, used by addtodb5 to keep one row per date.
    ''' </summary>
    Private Sub delfromdb5(ByVal datum As String)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Traning WHERE Datum = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.String
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' All four of Datum, Tid, Aktivitet and Varde must match, so this removes only the identical
    ''' Dagbok entries. Tid is compared as the string the caller passes in.
    ''' </summary>
    Private Sub delfromdb6(ByVal datum As String, ByVal tid As String, ByVal act As String, ByVal varde As Double)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As OleDbCommand
        objCommand = New OleDbCommand()

        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection

        objCommand.CommandText = "DELETE FROM Dagbok WHERE Datum = ? and Tid = ? and Aktivitet = ? and Varde = ?"
        objCommand.CommandType = CommandType.Text

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(0).Direction = ParameterDirection.Input
        objCommand.Parameters(0).DbType = DbType.String
        objCommand.Parameters(0).Size = 50
        objCommand.Parameters(0).Value = datum

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(1).Direction = ParameterDirection.Input
        objCommand.Parameters(1).DbType = DbType.String
        objCommand.Parameters(1).Size = 50
        objCommand.Parameters(1).Value = tid

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(2).Direction = ParameterDirection.Input
        objCommand.Parameters(2).DbType = DbType.String
        objCommand.Parameters(2).Size = 50
        objCommand.Parameters(2).Value = act

        objCommand.Parameters.Add(New OleDbParameter())

        objCommand.Parameters(3).Direction = ParameterDirection.Input
        objCommand.Parameters(3).DbType = DbType.Double
        objCommand.Parameters(3).Size = 50
        objCommand.Parameters(3).Value = varde

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' Shows Form14 as a modal dialog and returns the text of the first checked button, testing
    ''' RadioButton1 through RadioButton8 in order. If none is checked, it returns an empty string.
    ''' </summary>
    Private Function getmealprefix() As String
        Dim f As Form14
        f = New Form14
        Dim res As String
        res = ""
        f.ShowDialog(Me)

        If f.RadioButton1.Checked = True Then
            res = f.RadioButton1.Text
        ElseIf f.RadioButton2.Checked = True Then
            res = f.RadioButton2.Text
        ElseIf f.RadioButton3.Checked = True Then
            res = f.RadioButton3.Text
        ElseIf f.RadioButton4.Checked = True Then
            res = f.RadioButton4.Text
        ElseIf f.RadioButton5.Checked = True Then
            res = f.RadioButton5.Text
        ElseIf f.RadioButton6.Checked = True Then
            res = f.RadioButton6.Text
        ElseIf f.RadioButton7.Checked = True Then
            res = f.RadioButton7.Text
        ElseIf f.RadioButton8.Checked = True Then
            res = f.RadioButton8.Text
        End If
        ' A form shown with ShowDialog is not disposed when it closes. That is why its radio
        ' buttons can still be read above, and why it is disposed here by hand.
        f.Dispose()
        Return res
    End Function

    ''' <summary>
    ''' Adds the selected dish to today's intake. Each value box is multiplied by its kcal factor
    ''' and added to the running totintag sums, and the whole day's totals are then written to
    ''' Intag. If anything fails, the sums are restored.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim success As Boolean = True
        Dim totkcal As Double

        ' Runs before the values are read below; updateselectedkcal is not shown here.
        updateselectedkcal()

        ' The meal is asked for before the sums change, so a cancelled or empty choice still lets
        ' the add go ahead with an empty prefix.
        Dim prefix As String = getmealprefix()
        ' A failed add leaves the running sums as they were.
        Dim before As Double() = CType(totintag.Clone(), Double())

        Try
            ' Each part is rounded to two decimals before it is added. For example, a box value of
            ' 10.5 with a factor of 4 adds 42. An empty or non-numeric box makes CDbl throw, which
            ' the Catch below handles.
            totintag(0) += System.Math.Round(CDbl(TextBox28.Text) * carb_kcal, 2)
            totintag(1) += System.Math.Round(CDbl(TextBox27.Text) * prot_kcal, 2)
            totintag(2) += System.Math.Round(CDbl(TextBox26.Text) * fat_kcal, 2)

            ' This is the whole day's running total, not just this dish, because addtodb4 replaces
            ' the date's row instead of adding to it.
            totkcal = totintag(0) + totintag(1) + totintag(2)


            ' addtodb4 shows its own OleDb error messages and returns normally, so the Catch here
            ' is reached by the conversions above or by exceptions from the list update.
            addtodb4(mydateform(Today.Year, Today.Month, Today.Day), totkcal, totintag(0), totintag(1), totintag(2))

            updatelistview6()
        Catch objException As Exception
            MsgBox("Whupps.. Det gick inte att uppdatera ditt intag.", MsgBoxStyle.Critical, "Intagsjustering")
            ' Puts back the copy taken before the additions, so a failure partway through, for
            ' example after only the first part was added, leaves no partial sums behind.
            totintag = before
            success = False
        End Try

        If success = True Then
            updateTotalIntag()

            MsgBox("Lade till " & NumericUpDown3.Value & " gram (" & TextBox44.Text & " kcal) '" & TextBox25.Text & "' till dagens intag.", MsgBoxStyle.Information, "Intagsjustering")
        End If


        ' Only an added dish is listed. The label is the meal in brackets followed by the dish
        ' name, and an empty meal choice gives "[]" before the name.
        If success = True Then adddetail("[" & prefix & "]" & TextBox25.Text, NumericUpDown3.Value, CDbl(TextBox28.Text), CDbl(TextBox27.Text), CDbl(TextBox26.Text))
    End Sub

    ''' <summary>
    ''' Clearing the dish name disables adding, deleting and the gram selector and empties the three
    ''' value boxes. A non-empty name does not re-enable anything here.
    ''' </summary>
    Private Sub TextBox25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged
        If TextBox25.Text = "" Then
            Button11.Enabled = False
            Button12.Enabled = False
            NumericUpDown3.Enabled = False
            TextBox28.Text = ""
            TextBox27.Text = ""
            TextBox26.Text = ""
        End If
    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged

    End Sub


    ''' <summary>
    ''' The three styles work together: the control paints itself, all painting happens in WM_PAINT,
    ''' and it draws to an off-screen buffer. UpdateStyles applies them to the existing window.
    ''' </summary>
    Public Sub EnableDoubleBuffering()
        Dim sf As ControlStyles = ControlStyles.DoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint
        SetStyle(sf, True)
        UpdateStyles()
    End Sub

    Private Sub AddCustomDataTableStyle()
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)
    End Sub

    ''' <summary>
    ''' Builds a year/month/day string and pads the month and day to two digits. For example, month
    ''' 3 and day 12 become 03 and 12, joined after the year with slashes. The year is used as it
    ''' is.
    ''' </summary>
    Private Function mydateform(ByVal y As Object, ByVal m As Object, ByVal d As Object) As String
        Dim ms As String
        ms = m.ToString
        Dim ds As String
        ds = d.ToString
        If ms.Length = 1 Then
            ms = "0" & ms
        End If

        If ds.Length = 1 Then
            ds = "0" & ds
        End If

        Return y & "/" & ms & "/" & ds
    End Function

    ''' <summary>
    ''' The view buttons and the filter checkbox are enabled only after the database is known to be
    ''' usable, and then the weight list is loaded.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If db_unavail = True Then
            Exit Sub
        End If

        Button14.Enabled = True
        Button6.Enabled = True
        Button37.Enabled = True
        CheckBox13.Enabled = True

        updatelistview1()
    End Sub

    ''' <summary>
    ''' Fills ListView1 from Viktdata, either filtered by filterviktData or in full. The loaders set
    ''' db_unavail, so the check after loading decides whether objDataSet can be read.
    ''' </summary>
    Private Sub updatelistview1()

        If CheckBox13.Checked = True Then
            filterviktData()
        Else
            OpenConFillDSetCloseCon("Viktdata")
        End If

        If db_unavail = True Then
            Exit Sub
        End If

        ' Clear also removes the columns, so they are added again each time.
        ListView1.Clear()

        ListView1.BackColor = Color.White
        Dim myProgColumOne As Integer
        ' The Double result is rounded when stored in the Integer. A width of 301 gives 150 here,
        ' because 150.5 rounds to even, and 100 for the second column.
        myProgColumOne = ListView1.Width / 2
        ListView1.Columns.Add("Datum", myProgColumOne, HorizontalAlignment.Left)
        Dim myProgColumTwo As Integer
        myProgColumTwo = ListView1.Width / 3

        ListView1.Columns.Add("Vikt (kg)", myProgColumTwo, HorizontalAlignment.Right)
        ListView1.View = View.Details

        Dim lvi As ListViewItem
        Dim dr As DataRow
        Dim cnt As Integer

        cnt = 0
        For Each dr In objDataSet.Tables(0).Rows
            lvi = New ListViewItem(CStr(dr.Item("Datum")))
            ' A row with a null weight gets only its date cell.
            If dr.Item("Vikt") IsNot DBNull.Value Then
                lvi.SubItems.Add(CStr(dr.Item("Vikt")))
            End If

            cnt = cnt + 1
            If 0 And cnt > historylimit Then
                Exit For
            End If

            ListView1.Items.Add(lvi)
        Next

        Button7.Enabled = False
        Button6.Enabled = True

        ListView1.Focus()

    End Sub

    ''' <summary>
    ''' Loads "Select * FROM table" into objDataSet, objDataView (sorted by Namn for Mat) and objCM,
    ''' as Form15's loader does.
    ''' </summary>
    Private Sub OpenConFillDSetCloseCon(ByVal table As String)
        ' Loads the whole table through fillDSet, which opens and closes the shared connection and
        ' rebuilds objDataSet, objDataView and objCM.
        fillDSet(table, "Select * FROM " & table)
    End Sub

    ''' <summary>
    ''' The same with the caller's WHERE clause, e.g. "Namn LIKE 'ost%'".
    ''' </summary>
    Private Sub OpenConFillDSetCloseCon(ByVal table As String, ByVal wherearg As String)
        ' wherearg is placed into the SQL exactly as given, so it must already be valid Access SQL
        ' with any quoting done.
        fillDSet(table, "Select * FROM " & table & " WHERE " & wherearg)
    End Sub

    Private Sub OpenConFillDistinctDSetCloseCon(ByVal table As String, ByVal column As String)
        ' The result table holds only the chosen column, one row per distinct value, under the
        ' table's own name.
        fillDSet(table, "Select DISTINCT " & column & " FROM " & table)
    End Sub

    ''' <summary>
    ''' The row count lands in the first cell of objDataSet.Tables(0).
    ''' </summary>
    Private Sub OpenConFillCountDSetCloseCon(ByVal table As String)
        ' The count table keeps the table's name, so fillDSet finds it by that name as usual.
        fillDSet(table, "Select COUNT(*) FROM " & table)
    End Sub

    ''' <summary>
    ''' Central loader. It opens the connection, runs sql into a DataTable named after table, wraps
    ''' that table in a DataView and takes the form's CurrencyManager for the view. A failed Open or
    ''' Fill shows a message, sets db_unavail and returns with the new, empty objDataSet and
    ''' objDataView still Nothing.
    ''' </summary>
    Private Sub fillDSet(ByVal table As String, ByVal sql As String)
        objDataView = Nothing
        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Kunde inte öppna databasen " & table & "! Felmeddelande: '" & ex.Message & "'", MsgBoxStyle.Critical, "Ladda databas")
            db_unavail = True
            Exit Sub
        End Try
        ' A successful Open here is the only place that clears the unavailable flag.
        db_unavail = False

        objDataAdapter = New OleDbDataAdapter(sql, objConnection)
        Try
            objDataAdapter.Fill(objDataSet, table)
        Catch e As Exception
            MsgBox("Det gick inte att hämta begärd data från databasen.", MsgBoxStyle.Exclamation, "Hämta från databas")
            db_unavail = True
            ' When Fill fails, the connection is closed here, because the normal Close at the end
            ' is skipped.
            objConnection.Close()
            Exit Sub
        End Try
        objDataView = New DataView(objDataSet.Tables(table))
        ' Only Mat gets a sort, by Namn. Other tables keep the order the query returned.
        If table = "Mat" Then objDataView.Sort = "Namn"
        ' Taking the manager from the form's BindingContext ties position tracking to this view,
        ' so controls bound to objDataView move together.
        objCM = CType(Me.BindingContext(objDataView), CurrencyManager)

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' A new food in Mat, per 100 g; delfromdb removes it again.
    ''' </summary>
    Private Sub addtodb(ByVal namn As String, ByVal k As Double, ByVal p As Double, ByVal f As Double)
        insertdb("INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES (?,?,?,?)", namn, k, p, f)
    End Sub

    ''' <summary>
    ''' As addtodb4 does for intake, the date's weight replaces any earlier one.
    ''' </summary>
    Private Sub addtodb2(ByVal datum As String, ByVal vikt As Double)
        ' The delete runs before insertdb opens the connection, for the same reason as in
        ' addtodb4.
        delfromdb2(datum)
        insertdb("INSERT INTO Viktdata (Datum,Vikt) VALUES(?,?)", datum, vikt)
    End Sub

    ''' <summary>
    ''' A new training form in Motion, with its kcal per hour.
    ''' </summary>
    Private Sub addtodb3(ByVal namn As String, ByVal kcal As Double)
        insertdb("INSERT INTO Motion (Namn,Kcal) VALUES(?,?)", namn, kcal)
    End Sub

    ''' <summary>
    ''' Shared insert. Each value becomes a positional parameter whose type is inferred from its
    ''' .NET type, so the values must come in the same order as the ? marks in sql. The "?" names
    ''' are ignored by OleDb.
    ''' </summary>
    Private Sub insertdb(ByVal sql As String, ByVal ParamArray values() As Object)
        If db_unavail = True Then
            Exit Sub
        End If

        Dim objCommand As New OleDbCommand()
        Try
            objConnection.Open()
        Catch objException As Exception
            db_unavail = True
            Exit Sub
        End Try

        objCommand.Connection = objConnection
        objCommand.CommandText = sql
        objCommand.CommandType = CommandType.Text
        For Each v As Object In values
            objCommand.Parameters.AddWithValue("?", v)
        Next

        Try
            objCommand.ExecuteNonQuery()
        Catch objException As OleDbException
            ' Only OleDb errors are caught and shown. The connection is then closed below, and the
            ' caller is not told that the insert failed.
            MsgBox(objException.Message)
        End Try

        objConnection.Close()
    End Sub

End Class
