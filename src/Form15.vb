' Lets the user build named favourites from rows of the Mat table and stores them in a Favoriter
' table, one row per added foodstuff with its amount and scaled K, P and F grams. The caller must
' hand over the connection through setDBConnection, which fills the searchable grid and the list
' of favourite names; before that the grid ignores input. Each database step opens the shared
' connection, runs one query or command and closes it again, and most steps replace the shared
' data set and view, so a caller must read objDataSet before the next load. When the form closes
' after a change, each favourite is summed, scaled to values per 100 of its amount and written
' into Mat under its own name. Deleting or renaming a favourite also removes its old Mat row.
Option Explicit On

Imports ADODB
Imports System.Data.OleDb
Imports System.Data
Public Class Form15

    ''' <summary>
    ''' Supplied by setDBConnection and kept closed between calls; favoritesTableExists closes it
    ''' again when a failed fill leaves it open.
    ''' </summary>
    Private objConnection As OleDbConnection
    Private objDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' The loaders and commands below overwrite objDataSet, objDataView and objCM, so these hold
    ''' only the latest result; the grid and the hidden text boxes keep their own reference to the
    ''' Mat view they were bound to.
    ''' </summary>
    Private objDataSet As DataSet
    Private objDataView As DataView
    Private objCM As CurrencyManager
    ''' <summary>
    ''' Set True by a failed open or fill. Only the loaders reset it to False, and callers check it
    ''' right after a load so they skip reading a data set that was not filled.
    ''' </summary>
    Private db_unavail As Boolean
    ''' <summary>
    ''' Gates updateDataGrid, so text and radio button events that fire before setDBConnection do
    ''' nothing.
    ''' </summary>
    Private dataConnectionOK As Boolean = False
    ''' <summary>
    ''' The three goals are only kept so Button9 can pass them to Form16.
    ''' </summary>
    Private kegoal As Double
    Private pegoal As Double
    Private fegoal As Double
    ''' <summary>
    ''' Used as a flag. It is 0 at start and set to -1 by each button that changes Favoriter. The
    ''' Closing handler copies favourites into Mat only when it is -1, because Not 0 is -1 (True,
    ''' exit) and Not -1 is 0 (False, continue).
    ''' </summary>
    Private updateDBafter As Double

    Public Sub New(ByVal kegoal As Double, ByVal pegoal As Double, ByVal fegoal As Double)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.kegoal = kegoal
        Me.pegoal = pegoal
        Me.fegoal = fegoal
        Me.updateDBafter = 0

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each keystroke runs a new LIKE query against Mat, then focus is put back on the box so
    ''' typing can go on.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        updateDataGrid()
        Me.TextBox1.Focus()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads a whole table into a fresh data set and view. Fill errors are not caught here, so a
    ''' missing table throws to the caller; favoritesTableExists relies on that, and in that case
    ''' the connection stays open and objDataView stays Nothing.
    ''' </summary>
    Private Sub OpenConFillDSetCloseCon(ByVal table As String)
        objDataView = Nothing
        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Kunde inte öppna databasen " & table & "! Felmeddelande: '" & ex.Message & "'", MsgBoxStyle.Critical, "Ladda databas")
            db_unavail = True
            Exit Sub
        End Try
        db_unavail = False

        objDataAdapter = New OleDbDataAdapter("Select * FROM " & table, objConnection)
        objDataAdapter.Fill(objDataSet, table)
        objDataView = New DataView(objDataSet.Tables(table))
        ' Only the Mat view is sorted by Namn, so foodstuffs are listed in name order whatever the
        ' table order is.
        If table = "Mat" Then objDataView.Sort = "Namn"
        ' This is the binding manager of this view on the form, so controls bound to the same view
        ' share its current row.
        objCM = CType(Me.BindingContext(objDataView), CurrencyManager)

        objConnection.Close()

    End Sub


    ''' <summary>
    ''' The same load with one ? placeholder in wherearg filled by value. Unlike the one-table
    ''' version, it catches fill errors: it shows a message, sets db_unavail, closes the connection
    ''' and leaves objDataView as Nothing.
    ''' </summary>
    Private Sub OpenConFillDSetCloseCon(ByVal table As String, ByVal wherearg As String, ByVal value As String)
        objDataView = Nothing
        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Kunde inte öppna databasen " & table & "! Felmeddelande: '" & ex.Message & "'", MsgBoxStyle.Critical, "Ladda databas")
            db_unavail = True
            Exit Sub
        End Try
        db_unavail = False

        objDataAdapter = New OleDbDataAdapter("Select * FROM " & table & " WHERE " & wherearg, objConnection)
        ' OleDb parameters bind by position, so "?" is only a label, and wherearg must hold
        ' exactly one ? for this single value.
        objDataAdapter.SelectCommand.Parameters.AddWithValue("?", value)
        Try
            objDataAdapter.Fill(objDataSet, table)
        Catch e As Exception
            MsgBox("Det gick inte att hämta begärd data från databasen.", MsgBoxStyle.Exclamation, "Hämta från databas")
            db_unavail = True
            objConnection.Close()
            Exit Sub
        End Try
        objDataView = New DataView(objDataSet.Tables(table))
        If table = "Mat" Then objDataView.Sort = "Namn"
        objCM = CType(Me.BindingContext(objDataView), CurrencyManager)

        objConnection.Close()

    End Sub

    ''' <summary>
    ''' Stores the shared objects, then fills the grid and the favourite list. It selects the first
    ''' favourite, whose SelectedIndexChanged event loads that favourite's contents.
    ''' </summary>
    Public Sub setDBConnection(ByRef c As System.Data.OleDb.OleDbConnection, ByRef da As System.Data.OleDb.OleDbDataAdapter, ByRef ds As System.Data.DataSet, ByRef dv As System.Data.DataView, ByRef cm As System.Windows.Forms.CurrencyManager)
        objConnection = c
        objDataAdapter = da
        objDataSet = ds
        objDataView = dv
        objCM = cm
        dataConnectionOK = True
        updateDataGrid()
        updateFavoritesList()
        If Me.ListBox1.Items.Count > 0 Then
            Me.ListBox1.SelectedIndex = 0
        End If
        Me.Button1.Focus()
    End Sub

    Private Sub updateDataGrid()
        'Gets the foodstuffs from the DB and updates the datagrid
        If Not dataConnectionOK Then Exit Sub
        'Load values from Database
        Dim thereq As String = ""
        ' With RadioButton2 checked, the pattern gets a leading % and a prefix match becomes a
        ' contains match: the text "ost" gives "ost%" without it and "%ost%" with it.
        If Me.RadioButton2.Checked Then thereq = thereq & "%"
        thereq = thereq & Me.TextBox1.Text & "%"

        ' Empty search text gives "%", which lists every row of Mat with a non-null Namn.
        OpenConFillDSetCloseCon("Mat", "Namn LIKE ?", thereq)
        If db_unavail Then Exit Sub
        Try
            ' Clearing DataSource first detaches the grid from the previous view before the new
            ' one is attached.
            Me.ExtendedDataGrid1.DataSource = Nothing
            Me.ExtendedDataGrid1.DataSource = objDataView
        Catch ex As Exception
            MsgBox("Livsmedellistan uppdaterades inte korrekt. Du bör spara och starta om programmet.")
        End Try
        Me.Button3.Enabled = False
        Me.NumericUpDown1.Enabled = False

        'load the textboxes through databinding to text
        Me.TextBox2.Visible = True
        Me.TextBox3.Visible = True
        Me.TextBox4.Visible = True
        Me.TextBox5.Visible = True
        Try
            ' Each box is bound to the same view as the grid, so its Text follows the grid's
            ' current row; Button3 reads the values for the chosen foodstuff from these boxes.
            Me.TextBox2.DataBindings.Clear()
            Me.TextBox2.DataBindings.Add(New Binding("Text", objDataView, "Namn"))
            Me.TextBox3.DataBindings.Clear()
            Me.TextBox3.DataBindings.Add(New Binding("Text", objDataView, "Kolhydrater"))
            Me.TextBox4.DataBindings.Clear()
            Me.TextBox4.DataBindings.Add(New Binding("Text", objDataView, "Protein"))
            Me.TextBox5.DataBindings.Clear()
            Me.TextBox5.DataBindings.Add(New Binding("Text", objDataView, "Fett"))
        Catch ex As Exception
            MsgBox("Livsmedellistan uppdaterades inte korrekt. Du bör spara och starta om programmet.")
        End Try

        Me.TextBox2.Visible = False
        Me.TextBox3.Visible = False
        Me.TextBox4.Visible = False
        Me.TextBox5.Visible = False

        ' CurrentRowIndex is negative when the filter matched nothing, and then adding to a
        ' favourite is turned off. Otherwise Button3 is turned on only when a favourite is also
        ' selected.
        If Me.ExtendedDataGrid1.CurrentRowIndex < 0 Then
            Me.Button3.Enabled = False
            Me.NumericUpDown1.Enabled = False
        Else
            If Me.ListBox1.SelectedItems.Count > 0 Then Me.Button3.Enabled = True
            Me.NumericUpDown1.Enabled = True
            Me.TextBox1.Enabled = True
            Me.RadioButton1.Enabled = True
            Me.RadioButton2.Enabled = True
        End If
        ' On an empty grid, selecting row 0 throws; the empty catch lets the method finish.
        Try
            Me.ExtendedDataGrid1.Select(0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        updateDataGrid()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        updateDataGrid()
    End Sub

    Private Sub ExtendedDataGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtendedDataGrid1.MouseDown
        'Unselect any row if the user right clicks in the datagrid
        If (e.Button = MouseButtons.Right) AndAlso Me.ExtendedDataGrid1.CurrentRowIndex >= 0 Then
            Me.ExtendedDataGrid1.UnSelect(Me.ExtendedDataGrid1.CurrentRowIndex)
        End If
    End Sub



    ''' <summary>
    ''' Asks for a name, replaces apostrophes and creates the favourite unless ListBox1 already
    ''' shows that exact name. Cancel gives an empty name, which reaches createFavorite and only
    ''' refreshes the list.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        updateDBafter = -1
        Dim txt As String = InputBox("Namnge den nya måltiden", "Namn", "Favorit #1")
        txt = removeFnutts(txt)
        If Not favoriteExists(txt) Then
            createFavorite(txt)
        Else
            MsgBox(txt & " finns redan!", MsgBoxStyle.Information, "Existerande måltid")
        End If
    End Sub

    ''' <summary>
    ''' Creates a favourite by inserting a placeholder row with Livsmedel "Ingenting" and zero
    ''' amounts, so the name exists in Favoriter before any foodstuff is added;
    ''' updateFavContentsList hides that row. An empty name skips the insert but still refreshes the
    ''' list.
    ''' </summary>
    Private Sub createFavorite(ByVal fav)
        If Not favoritesTableExists() Then
            'Create the table
            createFavoritesTable()
        End If
        If fav <> "" Then addtodb(fav, "Ingenting", 0, 0, 0, 0)
        updateFavoritesList()
        If ListBox1.Items.Count > 0 Then
            ' Selecting the new name raises SelectedIndexChanged, which loads the favourite's
            ' empty contents and sets the button states.
            ListBox1.SelectedItem = fav
        End If
    End Sub

    ''' <summary>
    ''' Checks for the table by loading the whole Favoriter table: a missing table makes Fill throw
    ''' out of OpenConFillDSetCloseCon, and that is caught here as False. A failed open throws
    ''' nothing to this method, so it returns True with db_unavail set.
    ''' </summary>
    Private Function favoritesTableExists() As Boolean
        'Kollar om Favoriter-tabellen existerar
        Dim exists As Boolean = True
        Try
            OpenConFillDSetCloseCon("Favoriter")
        Catch ex As Exception
            exists = False
        End Try
        Try
            ' The extra Close deals with the connection that a throwing Fill leaves open; closing
            ' a closed connection is harmless.
            objConnection.Close()
        Catch ex As Exception
        End Try
        Return exists
    End Function

    ''' <summary>
    ''' Creates Favoriter with one row per favourite and foodstuff: the favourite name, the
    ''' foodstuff name, the amount and its K, P and F values. Errors are shown in a message box, and
    ''' the connection is still closed afterwards.
    ''' </summary>
    Private Sub createFavoritesTable()
        'Skapar en Favoriter-tabell
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch
            db_unavail = True
            Exit Sub
        End Try

        objComm.Connection = objConnection
        objComm.CommandText = _
            "CREATE TABLE Favoriter (Favorit Text,Livsmedel Text,Mangd Double,K Double,P Double,F Double);"
        objComm.CommandType = CommandType.Text

        Try
            objComm.ExecuteNonQuery()
        Catch ex As OleDbException
            MsgBox(ex.Message)
        End Try
        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objComm = Nothing

    End Sub

    ''' <summary>
    ''' Inserts one Favoriter row. createFavorite uses it for the placeholder row and Button3 for
    ''' real foodstuffs.
    ''' </summary>
    Private Sub addtodb(ByVal fav As String, ByVal lm As String, ByVal mangd As Double, ByVal k As Double, ByVal p As Double, ByVal f As Double)
        'Lagger till vald måltid i Favoriter-tabellen
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch
            db_unavail = True
            Exit Sub
        End Try

        objComm.Connection = objConnection
        objComm.CommandText = _
            "INSERT INTO Favoriter(Favorit,Livsmedel,Mangd,K,P,F)VALUES(?,?,?,?,?,?)"
        objComm.CommandType = CommandType.Text

        ' Setup mapping parameters.
        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(0).Direction = ParameterDirection.Input
        objComm.Parameters(0).DbType = DbType.String
        objComm.Parameters(0).Size = 50
        objComm.Parameters(0).Value = fav

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(1).Direction = ParameterDirection.Input
        objComm.Parameters(1).DbType = DbType.String
        objComm.Parameters(1).Size = 50
        objComm.Parameters(1).Value = lm

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(2).Direction = ParameterDirection.Input
        objComm.Parameters(2).DbType = DbType.Double
        objComm.Parameters(2).Size = 50
        objComm.Parameters(2).Value = mangd

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(3).Direction = ParameterDirection.Input
        objComm.Parameters(3).DbType = DbType.Double
        objComm.Parameters(3).Size = 50
        objComm.Parameters(3).Value = k

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(4).Direction = ParameterDirection.Input
        objComm.Parameters(4).DbType = DbType.Double
        objComm.Parameters(4).Size = 50
        objComm.Parameters(4).Value = p

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(5).Direction = ParameterDirection.Input
        objComm.Parameters(5).DbType = DbType.Double
        objComm.Parameters(5).Size = 50
        objComm.Parameters(5).Value = f

        Try
            objComm.ExecuteNonQuery()
        Catch ex As OleDbException
            MsgBox(ex.Message)
        End Try
        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objComm = Nothing

    End Sub

    ''' <summary>
    ''' Drops the whole Favoriter table; updateFavoritesList and createFavorite recreate it when
    ''' favoritesTableExists returns False.
    ''' </summary>
    Private Sub droptable()
        'Raderar Favoriter-tabellen
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch
            db_unavail = True
            Exit Sub
        End Try

        objComm.Connection = objConnection
        objComm.CommandText = "DROP TABLE Favoriter"
        objComm.CommandType = CommandType.Text

        Try
            objComm.ExecuteNonQuery()
        Catch ex As OleDbException
            MsgBox(ex.Message)
        End Try
        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objComm = Nothing
    End Sub

    ''' <summary>
    ''' Adds the grid's current foodstuff to the selected favourite. The bound boxes hold that row's
    ''' Kolhydrater, Protein and Fett, scaled by the chosen amount: 20 with an amount of 150 gives
    ''' 20 / 100 * 150 = 30, rounded to two decimals.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        updateDBafter = -1
        Dim k, p, f, mangd As Double
        Dim fav, lm As String
        ' updateDataGrid and setfavoritesbuttonstates turn Button3 on only while a favourite is
        ' selected, so item 0 is expected here.
        fav = Me.ListBox1.SelectedItems(0)
        mangd = Me.NumericUpDown1.Value
        Me.TextBox2.Visible = True
        Me.TextBox3.Visible = True
        Me.TextBox4.Visible = True
        Me.TextBox5.Visible = True
        k = CType(Me.TextBox3.Text, Double) / 100 * mangd
        p = CType(Me.TextBox4.Text, Double) / 100 * mangd
        f = CType(Me.TextBox5.Text, Double) / 100 * mangd
        k = Math.Round(k, 2)
        p = Math.Round(p, 2)
        f = Math.Round(f, 2)
        lm = Me.TextBox2.Text
        Me.TextBox2.Visible = False
        Me.TextBox3.Visible = False
        Me.TextBox4.Visible = False
        Me.TextBox5.Visible = False
        ' The stored K, P and F are grams for this amount, not per 100; the Closing handler scales
        ' the sums back.
        addtodb(fav, lm, mangd, k, p, f)
        updateFavContentsList()
    End Sub

    ''' <summary>
    ''' Fills objDataSet with one row per distinct Favorit through GROUP BY. updateFavoritesList
    ''' reads it right after, before any other load replaces it.
    ''' </summary>
    Private Sub loadfavoritesnames()
        'Loads the favoritesnames from Favoriter and fills the Favoritesbox
        If Not favoritesTableExists() Then Exit Sub
        Dim table As String = "Favoriter"
        objDataView = Nothing
        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Kunde inte öppna databasen! Felmeddelande: '" & ex.Message & "'", MsgBoxStyle.Critical, "Ladda databas")
            db_unavail = True
            Exit Sub
        End Try
        db_unavail = False

        objDataAdapter = New OleDbDataAdapter("SELECT Favorit FROM " & table & " Group by Favorit", objConnection)
        Try
            objDataAdapter.Fill(objDataSet, table)
        Catch e As Exception
            MsgBox("Det gick inte att hämta begärd data från databasen.", MsgBoxStyle.Exclamation, "Hämta från databas")
            db_unavail = True
            objConnection.Close()


            Exit Sub
        End Try
        objDataView = New DataView(objDataSet.Tables(table))
        objCM = CType(Me.BindingContext(objDataView), CurrencyManager)
        objConnection.Close()

    End Sub

    ''' <summary>
    ''' Makes sure Favoriter exists, refills ListBox1 with the grouped names, then refreshes the
    ''' buttons and the contents view. Clearing the items drops the selection, so setDBConnection,
    ''' createFavorite and renameFavorite set a selection again afterwards.
    ''' </summary>
    Private Sub updateFavoritesList()
        If Not favoritesTableExists() Then
            'Skapa table
            createFavoritesTable()
        End If
        loadfavoritesnames()
        If db_unavail Then Exit Sub
        ListBox1.Items.Clear()
        ' Reads the data set filled by loadfavoritesnames, so no other load may run in between.
        For Each row As DataRow In objDataSet.Tables(0).Rows
            ListBox1.Items.Add(CStr(row.Item(0)))
        Next
        setfavoritesbuttonstates()
        ' With no selection left after Clear, this call only empties the contents view.
        updateFavContentsList()
        Me.ListBox1.Focus()
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        updateFavoritesList()
    End Sub

    ''' <summary>
    ''' Contents are loaded before the button states, because setfavoritesbuttonstates reads
    ''' ListView1's item count for Button9.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        updateFavContentsList()
        setfavoritesbuttonstates()
    End Sub

    ''' <summary>
    ''' Rebuilds the contents view for the selected favourite. ListView.Clear removes columns as
    ''' well as items, so the six columns are added again each time as fractions of the current
    ''' width; a 500-pixel list gives 150, 80, 50, 50, 50 and 75.
    ''' </summary>
    Private Sub updateFavContentsList()
        'Behöver även uppdatera övriga knappar i Favoritgruppen
        Dim fav As String
        ListView1.Clear()
        ListView1.BackColor = Color.White
        ListView1.Columns.Add("Livsmedel", CInt(ListView1.Width * 0.3), HorizontalAlignment.Left)
        ListView1.Columns.Add("Mängd (g)", CInt(ListView1.Width * 0.16), HorizontalAlignment.Right)
        ListView1.Columns.Add("K (g)", CInt(ListView1.Width * 0.1), HorizontalAlignment.Right)
        ListView1.Columns.Add("P (g)", CInt(ListView1.Width * 0.1), HorizontalAlignment.Right)
        ListView1.Columns.Add("F (g)", CInt(ListView1.Width * 0.1), HorizontalAlignment.Right)
        ListView1.Columns.Add("Kcal", CInt(ListView1.Width * 0.15), HorizontalAlignment.Right)
        ListView1.View = View.Details
        If Not favoritesTableExists() Then
            Exit Sub
        End If
        If Me.ListBox1.SelectedItems.Count = 0 Then
            'Töm listan och låt markering/avmarkering i sidolistan ta hand om tillstånden av knappar
            ListView1.Items.Clear()
            Exit Sub
        End If
        fav = Me.ListBox1.SelectedItems(0)
        ' Loads only the rows of the selected favourite through a positional ? parameter.
        OpenConFillDSetCloseCon("Favoriter", "Favorit = ?", fav)
        If db_unavail Then Exit Sub
        Dim lstitm As ListViewItem
        Dim kcal, rowkcal, mangd_sum As Double
        kcal = 0
        mangd_sum = 0
        ' The placeholder row is also added to the totals, but its zeros leave them unchanged.
        For Each row As DataRow In objDataSet.Tables(0).Rows
            lstitm = New ListViewItem(CStr(row.Item("Livsmedel")))
            mangd_sum += CType(row.Item("Mangd"), Double)
            If row.Item("Mangd") IsNot DBNull.Value Then lstitm.SubItems.Add(CStr(row("Mangd")))
            If row.Item("K") IsNot DBNull.Value Then lstitm.SubItems.Add(CStr(row("K")))
            If row.Item("P") IsNot DBNull.Value Then lstitm.SubItems.Add(CStr(row("P")))
            If row.Item("F") IsNot DBNull.Value Then lstitm.SubItems.Add(CStr(row("F")))
            ' Kcal = K * carb_kcal + P * prot_kcal + F * fat_kcal. Example: K 10, P 5, F 2 gives 41
            ' + 20.5 + 18.6 = 80.1.
            rowkcal = CType(row.Item("K"), Double) * carb_kcal + CType(row.Item("P"), Double) * prot_kcal + CType(row.Item("F"), Double) * fat_kcal
            kcal += rowkcal
            lstitm.SubItems.Add(CStr(Math.Round(rowkcal, 2))) 'Kcal
            ' Rows whose Livsmedel is "Ingenting" are the placeholder from createFavorite and are
            ' left out of the list.
            If Not lstitm.SubItems(0).Text = "Ingenting" Then
                ListView1.Items.Add(lstitm)
            End If
        Next
        ' Two rows with Mangd 100 and 50 show "Summa: 150 gram" followed by their summed kcal.
        Label4.Text = "Summa: " & CStr(Math.Round(mangd_sum, 2)) & " gram (" & CStr(Math.Round(kcal, 2)) & " kcal)"

        ' The totals view needs at least one real foodstuff. Button4 ends up off after a rebuild,
        ' since a fresh list has no selection.
        Me.Button9.Enabled = ListView1.Items.Count > 0

        Me.Button4.Enabled = ListView1.Items.Count > 0 And ListView1.SelectedItems.Count > 0

        Me.ListBox1.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        updateDataGrid()
    End Sub

    ''' <summary>
    ''' Removes the Mat copy of each listed favourite by name, then drops Favoriter itself; the next
    ''' updateFavoritesList creates an empty table again.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        'Tömmer Favorit-listan
        Dim resp = MsgBox("Är du säker på att du vill radera ALLA favoritmåltider? Du kommer inte att kunna ångra detta!", MsgBoxStyle.YesNo, "Töm favoriter")

        If resp = MsgBoxResult.Yes Then
            For i As Integer = 0 To Me.ListBox1.Items.Count - 1
                deleteFromFoodDB(ListBox1.Items(i))
            Next
            Me.ListBox1.Items.Clear()
            Me.ListView1.Items.Clear()
            droptable()
            setfavoritesbuttonstates()
        End If
    End Sub

    ''' <summary>
    ''' Case-sensitive, ordinal scan of the names shown in ListBox1, not of the database, so "Lunch"
    ''' and "lunch" count as different.
    ''' </summary>
    Private Function favoriteExists(ByVal name As String) As Boolean
        Dim ii As Integer
        Dim str As String
        Dim exst As Boolean = False
        For ii = 0 To Me.ListBox1.Items.Count - 1
            str = Me.ListBox1.Items(ii)
            If str.Equals(name) Then
                exst = True
                Exit For
            End If
        Next
        Return exst
    End Function

    ''' <summary>
    ''' The list is refreshed in every case, also when nothing is selected or the user answers No.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Tar bort vald måltid
        If Me.ListBox1.SelectedItems.Count > 0 Then
            Dim resp = MsgBox("Är du säker att du vill ta bort " & Me.ListBox1.SelectedItems(0) & "?", MsgBoxStyle.YesNo, "Ta bort favoritmåltid")
            If resp = MsgBoxResult.Yes Then
                delfavorite(Me.ListBox1.SelectedItems(0))
            End If

        End If
        updateFavoritesList()
    End Sub

    ''' <summary>
    ''' Deletes every row of the favourite, placeholder included, then its Mat copy, so the name
    ''' leaves both tables. If the connection cannot open, neither delete runs.
    ''' </summary>
    Private Sub delfavorite(ByVal fav As String)
        'Tar bort vald måltid
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch
            db_unavail = True
            Exit Sub
        End Try

        objComm.Connection = objConnection
        objComm.CommandText = _
            "DELETE FROM Favoriter WHERE Favorit = ?"
        objComm.CommandType = CommandType.Text

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(0).Direction = ParameterDirection.Input
        objComm.Parameters(0).DbType = DbType.String
        objComm.Parameters(0).Size = 50
        objComm.Parameters(0).Value = fav

        Try
            objComm.ExecuteNonQuery()
        Catch ex As OleDbException
            MsgBox(ex.Message)
        End Try
        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objComm = Nothing
        deleteFromFoodDB(fav)

    End Sub

    ''' <summary>
    ''' Removes the selected foodstuff from the favourite. The amount is read back from the display
    ''' text in SubItems(1) and converted to Double, and it must still equal the stored Mangd for
    ''' the delete to match.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        updateDBafter = -1
        If Me.ListView1.SelectedItems.Count > 0 Then
            Dim favor, lm As String
            Dim mangd As Double
            favor = Me.ListBox1.SelectedItems(0)
            lm = Me.ListView1.SelectedItems(0).Text
            mangd = ListView1.SelectedItems(0).SubItems(1).Text
            Dim ans = MsgBox("Är du säker att du vill ta bort " & lm & ", " & CStr(mangd) & "g från " & favor & "?", MsgBoxStyle.YesNo, "Ta bort livsmedel från måltid")
            If ans = MsgBoxResult.Yes Then
                delingredient(favor, lm, mangd)
                updateFavContentsList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes by favourite, foodstuff and amount together, so a foodstuff added twice with the
    ''' same amount loses both rows at once.
    ''' </summary>
    Private Sub delingredient(ByVal fav As String, ByVal lm As String, ByVal mangd As Double)
        'Tar bort vald måltid
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch
            db_unavail = True
            Exit Sub
        End Try

        objComm.Connection = objConnection
        objComm.CommandText = _
            "DELETE FROM Favoriter WHERE Favorit = ? AND Livsmedel = ? AND Mangd = ?"
        objComm.CommandType = CommandType.Text

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(0).Direction = ParameterDirection.Input
        objComm.Parameters(0).DbType = DbType.String
        objComm.Parameters(0).Size = 50
        objComm.Parameters(0).Value = fav

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(1).Direction = ParameterDirection.Input
        objComm.Parameters(1).DbType = DbType.String
        objComm.Parameters(1).Size = 50
        objComm.Parameters(1).Value = lm

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(2).Direction = ParameterDirection.Input
        objComm.Parameters(2).DbType = DbType.Double
        objComm.Parameters(2).Size = 50
        objComm.Parameters(2).Value = mangd


        Try
            objComm.ExecuteNonQuery()
        Catch ex As OleDbException
            MsgBox(ex.Message)
        End Try
        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objComm = Nothing
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If Me.ListView1.SelectedItems.Count > 0 Then
            Me.Button4.Enabled = True
        Else
            Me.Button4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Gets the K, P, F and amount sums of the selected favourite with one query each and passes
    ''' them with the three goals to Form16, shown modally.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim favname As String = Me.ListBox1.SelectedItems(0)
        Dim k As Double
        k = querySum("K")
        Dim p As Double
        p = querySum("P")
        Dim f As Double
        f = querySum("F")
        Dim sum_mangd As Double
        sum_mangd = querySum("mangd")

        Dim frm As New Form16(favname, sum_mangd, k, p, f, Me.kegoal, Me.pegoal, Me.fegoal)
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds SELECT sum(col) for the selected favourite; col goes into the SQL text directly, so
    ''' it must be a Favoriter column name. Returns the first column of the last row, -1 if no row
    ''' comes back, and 0 (the Double default) when the open or fill fails.
    ''' </summary>
    Private Function querySum(ByVal sum As String) As Double
        Dim sum_ As Double
        sum = "sum(" & sum & ")"
        Dim favname As String = Me.ListBox1.SelectedItems(0)
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            db_unavail = True
            MsgBox("Kunde inte öppna databasen! Orsak: " & ex.Message)
            Exit Function
        End Try
        Try
            objDataAdapter = New OleDb.OleDbDataAdapter("SELECT " & sum & " FROM Favoriter WHERE Favorit = ?", objConnection)
            objDataAdapter.SelectCommand.Parameters.AddWithValue("?", favname)
            objDataAdapter.Fill(objDataSet, "Favoriter")
            objDataView = New DataView(objDataSet.Tables("Favoriter"))
        Catch ex As Exception
            MsgBox("Kunde inte hämta näringsämnessumma från tabellen 'Favoriter'! Orsak: " & ex.Message)
            Exit Function
        End Try

        objCM = CType(Me.BindingContext(objDataView), CurrencyManager)
        objConnection.Close()

        sum_ = -1
        Try
            For Each row As DataRow In objDataSet.Tables(0).Rows
                sum_ = row.Item(0)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return sum_
    End Function



    ''' <summary>
    ''' Renames the selected favourite. An unchanged or empty name, which includes Cancel, stops
    ''' here, and a name already in the list is refused.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        updateDBafter = -1
        Dim newname As String
        Dim oldname As String = Me.ListBox1.SelectedItems(0)
        newname = InputBox("Nytt namn:", "Döp om favoritmåltid", oldname)

        newname = removeFnutts(newname)
        If (newname = oldname) Or (newname = "") Then Exit Sub
        If Not favoriteExists(newname) Then
            renameFavorite(oldname, newname)
        Else
            MsgBox(newname & " finns redan!", MsgBoxStyle.Information, "Existerande måltid")
        End If
    End Sub

    ''' <summary>
    ''' Renames every row of the favourite with one UPDATE, refreshes the list and reselects the new
    ''' name. Once the new name is listed, it removes the Mat copy made under the old name, and the
    ''' Closing handler writes the new copy.
    ''' </summary>
    Private Sub renameFavorite(ByVal oldname As String, ByVal newname As String)
        'Byter namn för vald måltid i Favoriter-tabellen
        Dim objComm As New OleDbCommand()

        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            db_unavail = True
            Exit Sub
        End Try

        objComm.Connection = objConnection
        objComm.CommandText = _
            "UPDATE Favoriter SET Favorit = ? WHERE Favorit = ?"
        objComm.CommandType = CommandType.Text

        ' Setup mapping parameters.
        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(0).Direction = ParameterDirection.Input
        objComm.Parameters(0).DbType = DbType.String
        objComm.Parameters(0).Size = 50
        objComm.Parameters(0).Value = newname

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(1).Direction = ParameterDirection.Input
        objComm.Parameters(1).DbType = DbType.String
        objComm.Parameters(1).Size = 50
        objComm.Parameters(1).Value = oldname

        Try
            objComm.ExecuteNonQuery()
        Catch ex As OleDbException
            MsgBox(ex.Message)
        End Try
        objConnection.Close()
        objDataSet = Nothing
        objDataAdapter = Nothing
        objComm = Nothing

        updateFavoritesList()
        Try
            ' IndexOf returns -1 for a missing name, which clears the selection rather than
            ' throwing.
            Me.ListBox1.SelectedIndex = Me.ListBox1.Items.IndexOf(newname)
        Catch ex As Exception
            MsgBox("Gick ej att markera det nya namnet: " & ex.Message)
        End Try
        If Me.ListBox1.Items.Contains(newname) Then deleteFromFoodDB(oldname)
    End Sub


    ''' <summary>
    ''' Replaces each straight apostrophe with an acute accent, so "Pasta's" becomes "Pasta´s".
    ''' </summary>
    Private Function removeFnutts(ByVal s As String) As String
        Return s.Replace("'", "´")
    End Function

    ''' <summary>
    ''' Keeps the favourite buttons in step with ListBox1. Button1 is on in every case, Button8
    ''' needs at least one favourite, Button2 and Button10 need a selection, and Button3 also needs
    ''' a grid row. Button9 needs a selection with listed contents.
    ''' </summary>
    Private Sub setfavoritesbuttonstates()
        If Me.ListBox1.Items.Count > 0 Then
            Me.Button1.Enabled = True
            Me.Button8.Enabled = True
            If Me.ListBox1.SelectedItems.Count > 0 Then
                ' Adding also needs a foodstuff that the filter lists, as in updateDataGrid.
                Me.Button3.Enabled = Me.ExtendedDataGrid1.CurrentRowIndex >= 0
                Me.Button2.Enabled = True
                Me.Button10.Enabled = True
            Else
                Me.Button3.Enabled = False
                Me.Button2.Enabled = False
                Me.Button10.Enabled = False
            End If
        Else
            Me.Button1.Enabled = True
            Me.Button2.Enabled = False
            Me.Button10.Enabled = False
            Me.Button8.Enabled = False
            Me.Button3.Enabled = False
        End If
        Me.Button9.Enabled = Me.ListView1.Items.Count > 0 And Me.ListBox1.SelectedItems.Count > 0

    End Sub

    ''' <summary>
    ''' Runs on close and exits unless Favoriter exists, a favourite is listed and updateDBafter is
    ''' -1. Or does not short-circuit, so favoritesTableExists runs on every close.
    ''' </summary>
    Private Sub Form15_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Skall uppdatera livsmedelsdatabasen med den sammansatta favoritmåltiden
        If Not favoritesTableExists() Or Me.ListBox1.Items.Count = 0 Or Not updateDBafter Then Exit Sub
        ' The form is hidden first, so only the progress form shows while Mat is rewritten.
        Me.Hide()
        Dim frm As New Form13() 'Progresshöjande
        frm.Text = "Uppdaterar livsmedel..."
        ' Leaves one summed row per favourite in objDataSet, which the loop below reads.
        getfoodtocopy()
        If db_unavail Then frm.Dispose() : Exit Sub
        Dim k, p, f, mangd As Double
        Dim fav As String
        frm.ProgressBar1.Maximum = objDataSet.Tables(0).Rows.Count
        frm.ProgressBar1.Minimum = 0
        frm.ProgressBar1.Value = 0
        frm.Show()
        frm.Refresh()
        For Each row As DataRow In objDataSet.Tables(0).Rows
            fav = row.Item("Favorit")
            If row.Item("Mangd") IsNot DBNull.Value Then mangd = CType(row.Item("Mangd"), Double)
            If row.Item("K") IsNot DBNull.Value Then k = CType(row.Item("K"), Double)
            If row.Item("P") IsNot DBNull.Value Then p = CType(row.Item("P"), Double)
            If row.Item("F") IsNot DBNull.Value Then f = CType(row.Item("F"), Double)
            ' Turns summed grams into values per 100 of the amount: Mangd 250 with K 30 gives 100
            ' * 30 / 250 = 12. A favourite with only the placeholder has Mangd 0, so its zero sums
            ' are kept unscaled and no division by zero happens.
            If mangd <> 0 Then
                k = Math.Round((100 * k) / mangd, 2)
                p = Math.Round((100 * p) / mangd, 2)
                f = Math.Round((100 * f) / mangd, 2)
            End If
            ' copyToFoodDB deletes any Mat row with this name before inserting, so each favourite
            ' ends up as a single Mat row.
            copyToFoodDB(fav, k, p, f)
            frm.ProgressBar1.Increment(1)
            frm.Refresh()
        Next
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Sums Mangd, K, P and F per Favorit and aliases the sums back to the column names, so the
    ''' Closing loop reads them like plain columns.
    ''' </summary>
    Private Sub getfoodtocopy()
        Dim table As String = "Favoriter"
        objDataView = Nothing
        objDataSet = New DataSet()
        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Kunde inte öppna databasen " & table & "! Felmeddelande: '" & ex.Message & "'", MsgBoxStyle.Critical, "Ladda databas")
            db_unavail = True
            Exit Sub
        End Try

        db_unavail = False
        objDataAdapter = New OleDbDataAdapter("Select Favorit,sum(Mangd) as Mangd,sum(K) as K,sum(P) as P,sum(F) as F FROM " & table & " GROUP BY Favorit", objConnection)
        Try
            objDataAdapter.Fill(objDataSet, table)
        Catch e As Exception
            MsgBox("Kunde inte öppna läsa från tabellen " & table & "! Felmeddelande: '" & e.Message & "'", MsgBoxStyle.Critical, "Ladda databas")
        End Try
        objDataView = New DataView(objDataSet.Tables(table))
        objCM = CType(Me.BindingContext(objDataView), CurrencyManager)

        objConnection.Close()
    End Sub

    ''' <summary>
    ''' Replaces the Mat entry named namn. deleteFromFoodDB runs first with its own open and close,
    ''' then this method opens the connection again for the INSERT, whose parameters follow the
    ''' column order of the INSERT.
    ''' </summary>
    Private Sub copyToFoodDB(ByVal namn, ByVal k, ByVal p, ByVal f)
        'Kopierar över en favoritmåltid till Livsmedel-tabellen.

        Dim objCmd As New OleDbCommand
        Dim dbcomm_str As String

        'But first delete the food with the same name from the Livsmedel-table
        deleteFromFoodDB(namn)


        dbcomm_str = "INSERT INTO Mat (Namn, Kolhydrater, Protein, Fett) VALUES (?,?,?,?)"

        ' Setup mapping parameters.
        objCmd.Parameters.Add(New OleDbParameter())
        objCmd.Parameters(0).Direction = ParameterDirection.Input
        objCmd.Parameters(0).DbType = DbType.String
        objCmd.Parameters(0).Size = 50
        objCmd.Parameters(0).Value = namn

        objCmd.Parameters.Add(New OleDbParameter())
        objCmd.Parameters(1).Direction = ParameterDirection.Input
        objCmd.Parameters(1).DbType = DbType.Double
        objCmd.Parameters(1).Size = 50
        objCmd.Parameters(1).Value = k

        objCmd.Parameters.Add(New OleDbParameter())
        objCmd.Parameters(2).Direction = ParameterDirection.Input
        objCmd.Parameters(2).DbType = DbType.Double
        objCmd.Parameters(2).Size = 50
        objCmd.Parameters(2).Value = p

        objCmd.Parameters.Add(New OleDbParameter())
        objCmd.Parameters(3).Direction = ParameterDirection.Input
        objCmd.Parameters(3).DbType = DbType.Double
        objCmd.Parameters(3).Size = 50
        objCmd.Parameters(3).Value = f

        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Lyckades inte öppna matdatabasen för insättning av favorit!")
            db_unavail = True
            Exit Sub
        End Try
        objCmd.Connection = objConnection
        objCmd.CommandText = dbcomm_str
        objCmd.CommandType = CommandType.Text


        Try
            objCmd.ExecuteNonQuery()
        Catch axl As OleDbException
            MsgBox("Lyckades inte kopiera över favoriten '" & namn & " till Livsmedelsdatabasen! Orsak: " & axl.Message)
        End Try
        objConnection.Close()
        objDataAdapter = Nothing
        objCmd = Nothing
    End Sub

    ''' <summary>
    ''' Deletes every Mat row whose Namn equals name. Errors from the DELETE are ignored, so a
    ''' missing row or a failed delete passes silently.
    ''' </summary>
    Private Sub deleteFromFoodDB(ByVal name As String)

        Dim dbcomm_str As String
        Try
            objConnection.Open()
        Catch ex As Exception
            MsgBox("Kunde inte öppna databasen!", MsgBoxStyle.Critical, "Fel")
            db_unavail = True
            Exit Sub
        End Try

        Dim objComm As OleDbCommand = New OleDbCommand()
        objComm.Connection = objConnection
        dbcomm_str = "DELETE FROM Mat WHERE Namn = ?"

        objComm.CommandText = dbcomm_str
        objComm.CommandType = CommandType.Text

        objComm.Parameters.Add(New OleDbParameter())
        objComm.Parameters(0).Direction = ParameterDirection.Input
        objComm.Parameters(0).DbType = DbType.String
        objComm.Parameters(0).Size = 50
        objComm.Parameters(0).Value = name

        Try
            objComm.ExecuteNonQuery()
        Catch axl As OleDbException
        End Try
        objConnection.Close()
        objDataAdapter = Nothing
        objComm = Nothing
    End Sub

    ''' <summary>
    ''' Double-clicking the grid only shows how to add a foodstuff; nothing is added.
    ''' </summary>
    Private Sub ExtendedDataGrid1_dclick(ByVal sender As Object, ByVal ne As System.EventArgs) Handles ExtendedDataGrid1.DoubleClick
        Dim s As String
        s = "Välj mängd till höger om livsmedlen och 'Lägg till aktuell måltid' för att addera ett livsmedel."
        MsgBox(s, MsgBoxStyle.Information, "Komponera favoritmåltid")
    End Sub
End Class
