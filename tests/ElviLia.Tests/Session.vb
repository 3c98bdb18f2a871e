Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main window, Form1, as the program starts it, in a fresh working folder of
''' its own, and answers the modal windows that open (message boxes, input boxes, dialogs) in the
''' order the test queued its answers. Every window answered is recorded in Seen.
''' </summary>
Public Class Session
    Implements IDisposable

    Public ReadOnly Form As Form1
    Public ReadOnly Folder As String
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly oldDir As String
    Private ReadOnly steps As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 30}

    ''' <param name="settings">the lines of a data.dat to put in the folder first</param>
    ''' <param name="atStart">the answer to the question Form1 asks when it opens</param>
    Public Sub New(Optional ByVal settings As String = Nothing, Optional ByVal atStart As DialogResult = DialogResult.No)
        ' The program's users are Swedish: numbers and dates are typed and shown as in Sweden.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("sv-SE")
        oldDir = Environment.CurrentDirectory
        Folder = Path.Combine(Path.GetTempPath(), "elvilia-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        If settings IsNot Nothing Then File.WriteAllText(Path.Combine(Folder, "data.dat"), settings)
        timer.Start()
        Form = New Form1()
        Answer(atStart)
        Form.Show()
        Pump()
    End Sub

    ''' <summary>Closes the next modal window with this result.</summary>
    Public Sub Answer(ByVal result As DialogResult)
        steps.Enqueue(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>Hands the next modal window to the test, which fills and closes it.</summary>
    Public Sub Answer(ByVal act As Action(Of Form))
        steps.Enqueue(act)
    End Sub

    ''' <summary>Types the text into the next input box and presses OK.</summary>
    Public Sub Type(ByVal text As String)
        steps.Enqueue(Sub(f)
                          Controls(Of TextBox)(f).First().Text = text
                          f.DialogResult = DialogResult.OK
                      End Sub)
    End Sub

    ''' <summary>Clicks the button and waits until every queued answer has been given.</summary>
    Public Sub Click(ByVal b As Button)
        b.PerformClick()
        Pump()
    End Sub

    Public Sub Click(ByVal m As MenuItem)
        m.PerformClick()
        Pump()
    End Sub

    ''' <summary>Presses the right mouse button over the control, as a user's right-click does.</summary>
    Public Sub RightClick(ByVal c As Control)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0)})
    End Sub

    Public Sub Pump()
        Dim until As Date = Now.AddSeconds(10)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While steps.Count > 0 AndAlso Now < until
        Application.DoEvents()
        Assert.True(steps.Count = 0, "A queued answer found no window to answer. Seen: " & String.Join(" | ", Seen))
    End Sub

    ''' <summary>The text of the last window answered.</summary>
    Public ReadOnly Property Last() As String
        Get
            Return If(Seen.Count = 0, "", Seen(Seen.Count - 1))
        End Get
    End Property

    Public Shared Function Controls(Of T As Control)(ByVal parent As Control) As IEnumerable(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(CType(c, T))
            found.AddRange(Controls(Of T)(c))
        Next
        Return found
    End Function

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f) Then
                handled.Add(f)
                Seen.Add(Describe(f))
                If steps.Count = 0 Then
                    f.DialogResult = DialogResult.Cancel
                Else
                    ' Run after this tick returns, so that a window the answer opens is answered too.
                    f.BeginInvoke(steps.Dequeue(), f)
                End If
                Return
            End If
        Next
    End Sub

    ' The caption and every text the window holds: a message box keeps its message in a field.
    Private Shared Function Describe(ByVal f As Form) As String
        Dim texts As New List(Of String) From {f.Text}
        For Each field As FieldInfo In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If field.FieldType Is GetType(String) AndAlso field.GetValue(f) IsNot Nothing Then texts.Add(CStr(field.GetValue(f)))
        Next
        For Each c As Control In Controls(Of Control)(f)
            If c.Text <> "" Then texts.Add(c.Text)
        Next
        Return String.Join(" / ", texts)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        timer.Stop()
        timer.Dispose()
        Environment.CurrentDirectory = oldDir
        Try
            Directory.Delete(Folder, True)
        Catch
        End Try
    End Sub
End Class
