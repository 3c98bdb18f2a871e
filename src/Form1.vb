Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents db2index As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel

    Public Sub New()
        MyBase.New()

        Dim myForm13 As Form13 = New Form13()

        Dim value As Integer = 0

        ' Set Maximum before assigning Value, because a Value outside Minimum..Maximum throws. The
        ' bar advances through the five steps 1 to 5 below, so adding a step means raising
        ' Maximum.
        myForm13.ProgressBar1.Maximum = 5
        myForm13.ProgressBar1.Minimum = 0

        myForm13.Label1.Text = "Initialiserar komponenter..."
        myForm13.ProgressBar1.Value = 1
        myForm13.Show()
        ' The constructor keeps the UI thread busy, so paint messages are not processed. Each
        ' Refresh forces the dialog to redraw the new label and bar at once.
        myForm13.Refresh()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        myForm13.ProgressBar1.Value = 2

        myForm13.Label1.Text = "Sätter startvärden..."
        myForm13.Refresh()

        ' Everything from here reads or sets controls that InitializeComponent creates, so it must
        ' stay after that call.
        setkcalnorm(2500)
        setphase("NORMAL")
        ETA = 0
        newweight = TextBox16.Text

        notamper = False

        ' Dates before today cannot be selected in the calendar.
        MonthCalendar1.MinDate = Today()

        'Set Value of all totintag to zero
        resettotintag()
        updateWdiff()

        details = New ArrayList()
        details2 = New ArrayList()

        setfilterDates()

        myForm13.ProgressBar1.Value = 3

        myForm13.Label1.Text = "Skapar databaskopplingar..."
        myForm13.Refresh()

        ' The connection is only created here, not opened. The relative path ".\db.mdb" resolves
        ' against the process's current working directory, which is not necessarily the
        ' executable's folder.
        objConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=.\db.mdb;")

        myForm13.ProgressBar1.Value = 4

        myForm13.Label1.Text = "Justerar fönsterinställningar..."
        myForm13.Refresh()

        setbarpanel(1, DateTime.Now.ToShortDateString())

        EnableDoubleBuffering()

        myForm13.Label1.Text = "Öppnar användargränssnitt (GUI)..."
        myForm13.ProgressBar1.Value = 5
        myForm13.Refresh()

        ' The progress dialog is disposed before the main form is displayed.
        myForm13.Dispose()

        ' The startup flag is True from field initialization through the whole constructor and is
        ' cleared only here, as the last setup step.
        startup = False

        Me.Text = apptitle
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


    ''' <summary>
    ''' VB array bounds are inclusive, so this holds three values, indices 0 to 2.
    ''' </summary>
    Dim totintag(2) As Double

    Dim startup As Boolean = True

End Class
