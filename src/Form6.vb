' Draws a line chart of one numeric series, with text labels along the bottom, onto the form's own
' surface, and can add a dashed goal line. A caller fills it through the public set methods:
' setdata for the arrays, setlook for the chart kind, setref for the ListView the ComboBox reads
' columns from, setlength before setgoalweight, and setKPFgoals. setdata works out the vertical
' range and the goal position and stores them in fields. Checkbox, ComboBox, size and font changes
' call setdata again where needed and then Refresh, so OnPaint runs drawstuff, which reads those
' fields and the checkbox states on every paint.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Public Class Form6

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The pens are made once and reused on every paint. goalw starts at -1 because drawstuff
        ' only draws the goal line when goalw is above zero.
        linepen = New Pen(Color.Red, 5)
        framepen = New Pen(Color.Silver, 2)
        goalpen = New Pen(Color.Black, 2)
        goalpen.DashStyle = DashStyle.Dash
        draw = False
        nobg = False
        goalw = -1
        Try
            ' The image is loaded from a path relative to the working directory. If loading fails,
            ' nobg makes drawstuff skip the background instead of failing on every paint.
            bgimage = New Bitmap("bg.jpg")

        Catch e As Exception
            MsgBox("Kunde inte hitta bakgrundsbilden till diagrammet.", , "Bakgrundsbild saknas")
            nobg = True
        End Try

        'Add any initialization after the InitializeComponent() call

        EnableDoubleBuffering()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private g As Graphics
    Private linepen As Pen
    Private framepen As Pen
    Private goalpen As Pen
    Private steps As Integer
    Private ymax, ymin As Double
    ''' <summary>
    ''' yarr and xarr are parallel arrays. drawstuff loops over xarr's length and indexes yarr with
    ''' the same count, so yarr must be at least as long as xarr.
    ''' </summary>
    Private yarr() As Double
    Private xarr() As String
    Private draw As Boolean
    ''' <summary>
    ''' oldgoal keeps the goal value while the goal checkbox is off, so it can be restored when the
    ''' box is ticked again.
    ''' </summary>
    Private oldgoal, goalw, goalp, goalf, goalk, goalkcal As Double
    Private goalstring As String
    Private bgimage As Image
    Private nobg As Boolean
    Private lv As ListView
    Private length As Double
    Private goalweight As Double
    Private goalbmi As Double
    Private bmifactor As Double

    '''''
    'Sätter all data som i princip görs efter att "Visa diagram"-knapen är nedtryckt
    '''''
    Public Sub setdata(ByVal title As String, ByVal goal As Double, ByVal xarr() As String, ByVal yarr() As Double)
        Me.Text = title
        Me.yarr = yarr
        Me.xarr = xarr
        ' With Nothing for either array, the chart gets empty data and a fixed 0 to 100 range.
        ' Zero-length arrays do not take this path, so findmax and findmin then return their start
        ' values.
        If xarr Is Nothing Or yarr Is Nothing Then
            Me.xarr = New String() {}
            Me.yarr = New Double() {}
            ymax = 100
            ymin = 0
            goalw = 0
            draw = True
            Exit Sub
        End If

        ymax = findmax(yarr)
        ymin = findmin(yarr)
        If goal >= 0 Then
            ' With the goal hidden, goalw is parked at ymin so the range is not stretched to
            ' include the goal, and the goal of this series is kept in oldgoal for when it is shown
            ' again. When shown, the goal widens the range so its line stays inside the frame.
            If CheckBox4.Checked = False Then
                oldgoal = goal
                goalw = ymin
            Else
                goalw = goal
            End If
            ' Worked example: yarr {70, 72, 68} with goal 65 and the box ticked gives a range of
            ' 65 to 72. With the box off, goalw becomes 68 and the range stays 68 to 72.
            If goalw < ymin Then
                ymin = goalw
            End If
            If goalw > ymax Then
                ymax = goalw
            End If
        End If

        draw = True
    End Sub

    ''' <summary>
    ''' An empty array returns Double.MinValue, because no element replaces the start value. findmin
    ''' mirrors this with Double.MaxValue.
    ''' </summary>
    Private Function findmax(ByVal arr() As Double) As Double
        Dim max As Double = Double.MinValue
        Dim count As Integer
        For count = 0 To arr.Length - 1
            If arr(count) > max Then max = arr(count)
        Next
        Return max
    End Function
    Private Function findmin(ByVal arr() As Double) As Double
        Dim min As Double = Double.MaxValue
        Dim count As Integer
        For count = 0 To arr.Length - 1
            If arr(count) < min Then min = arr(count)
        Next
        Return min
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Refresh()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        drawstuff(e.Graphics)
    End Sub

    Public Sub setgoalw(ByVal goalw As Double)
        Me.goalw = goalw
    End Sub

    Private Sub drawstuff(ByVal g As Graphics)

        Dim a, b As Single
        Dim x, y As Single
        Dim w, h As Single
        Dim ltexty As String
        Dim sf As New StringFormat
        Dim txtheight As Integer
        ' The frame starts 5% of the width from the left, is 90% of the width wide and starts 20
        ' px from the top. It leaves 120 px below for the vertical x labels.
        a = 0.05 * PictureBox1.Width
        b = 20
        w = 0.9 * PictureBox1.Width
        h = PictureBox1.Height - 120
        x = a + w
        y = b + h

        If Not nobg Then g.DrawImage(bgimage, 0, 0, PictureBox1.Width, PictureBox1.Height)
        g.DrawRectangle(framepen, a, b, w, h)

        Try
            txtheight = Convert.ToInt32(NumericUpDown1.Value)
        Catch e As Exception
            txtheight = 11
        End Try
        Dim fttxt As New Font(New FontFamily("Arial"), txtheight, FontStyle.Regular, GraphicsUnit.Pixel)
        sf.FormatFlags = StringFormatFlags.DirectionVertical

        ' Draw gridlines
        Dim count As Integer
        g.DrawLine(framepen, a, b, x, b)
        g.DrawLine(framepen, a, y, x, y)


        ' The gridlines split the frame height into quarters. The labels under CheckBox3 match
        ' them: for ymin 60 and ymax 80 they read 80, 75, 70, 65 and 60 from top to bottom.
        g.DrawLine(framepen, a, b + (y - b) / 2, x, b + (y - b) / 2)
        g.DrawLine(framepen, a, b + (y - b) / 4, x, b + (y - b) / 4)
        g.DrawLine(framepen, a, b + (y - b) * 3 / 4, x, b + (y - b) * 3 / 4)

        If CheckBox3.Checked = True Then
            ' Each label sits 20 px left of the frame and 8 px above its line, so the text lines
            ' up roughly with the gridline.
            g.DrawString(Math.Round(ymax, 2), fttxt, Brushes.Black, a - 20, b - 8)
            g.DrawString(Math.Round(ymin, 2), fttxt, Brushes.Black, a - 20, y - 8)
            g.DrawString(Math.Round((ymax + ymin) / 2, 2), fttxt, Brushes.Black, a - 20, b + (y - b) / 2 - 8)
            g.DrawString(Math.Round((ymax + (ymax + ymin) / 2) / 2, 2), fttxt, Brushes.Black, a - 20, b + (y - b) / 4 - 8)
            g.DrawString(Math.Round((ymin + (ymax + ymin) / 2) / 2, 2), fttxt, Brushes.Black, a - 20, b + (y - b) * 3 / 4 - 8)
        End If

        Dim pointsarraycoordinates() As Single
        Dim pointsarray() As Single
        ReDim pointsarray(yarr.Length - 1)
        ReDim pointsarraycoordinates(xarr.Length - 1)
        Dim ymaxmin As Double = ymax - ymin
        Dim ratio As Double
        Dim pstring As String

        ' The points are inset 20 px on each side so the first and last values do not sit on the
        ' frame edge.
        a = a + 20
        x = x - 20
        w = w - 40

        For count = 0 To xarr.Length - 1
            If ymaxmin <> 0 Then
                ' If all values are equal, the ratio is forced to 0 to avoid dividing by zero, and
                ' every point lies on the bottom gridline.
                ratio = (yarr(count) - ymin) / ymaxmin
            Else
                ratio = 0
            End If

            If xarr.Length >= 2 Then
                ' The x positions are stored in reverse, so element 0 lands at the right. With 3
                ' items, a = 50 and w = 400, index 2 gets 40, index 1 gets 240 and index 0 gets
                ' 440. The y values are stored in forward order, so each yarr element still pairs
                ' with its own xarr label.
                pointsarraycoordinates(xarr.Length - 1 - count) = a + (count * w) / (xarr.Length - 1) - 10
            Else
                pointsarraycoordinates(xarr.Length - 1 - count) = a + w / 2
            End If

            ' A ratio of 1 maps to the top line b and a ratio of 0 maps to the bottom line y.
            pointsarray(count) = b + (1 - ratio) * (y - b)

        Next


        For count = 1 To xarr.Length - 1
            g.DrawLine(linepen, pointsarraycoordinates(count - 1), pointsarray(count - 1), pointsarraycoordinates(count), pointsarray(count))
        Next

        Dim pvalue As Double
        For count = 0 To xarr.Length - 1
            pvalue = yarr(count)
            ltexty = xarr(count)
            ' The rounded Double is converted to a string here by implicit conversion.
            pstring = Math.Round(pvalue, 2)

            If CheckBox2.Checked = True Then
                ' The x labels are drawn with the vertical StringFormat, 15 px below the frame.
                ' The value labels are drawn 10 px above their point.
                g.DrawString(ltexty, fttxt, Brushes.Black, pointsarraycoordinates(count), y + 15, sf)
            End If
            If CheckBox1.Checked = True Then
                g.DrawString(pstring, fttxt, Brushes.Black, pointsarraycoordinates(count), pointsarray(count) - 10)
            End If
        Next

        Dim yoffset As Single
        ' A goal of 0 or less is never drawn, which matches the -1 start value and the 0 set for
        ' missing data.
        If CheckBox4.Checked = True And goalw > 0 Then

            If ymaxmin <> 0 Then
                ratio = (goalw - ymin) / ymaxmin
            Else
                ratio = 0
            End If

            yoffset = b + (1 - ratio) * (y - b)

            ' Adding and subtracting 20 undoes the inset, so the goal line spans the whole frame
            ' width.
            g.DrawLine(goalpen, a - 20, yoffset, x + 20, yoffset)
            g.DrawString(goalstring, fttxt, Brushes.Black, (x - a) / 2, yoffset - 20)
        End If


        Me.SizeGripStyle = SizeGripStyle.Show
        fttxt.Dispose()
        sf.Dispose()

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Me.Refresh()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Me.Refresh()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Me.Refresh()
    End Sub

    Private Sub MyForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Refresh()
    End Sub
    Public Sub EnableDoubleBuffering()
        ' Set the value of the double-buffering style bits to true.
        Me.SetStyle(ControlStyles.DoubleBuffer Or _
                  ControlStyles.UserPaint Or _
                  ControlStyles.AllPaintingInWmPaint, _
                  True)
        Me.UpdateStyles()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = False Then
            ' The visible goal is saved before hiding it. setdata then sees the box unchecked,
            ' copies it into oldgoal again and parks goalw at ymin.
            oldgoal = goalw
            setdata(Me.Text, goalw, xarr, yarr)
        End If
        If CheckBox4.Checked = True Then
            ' Ticking the box passes the saved goal back, so setdata puts it in goalw and widens
            ' the range around it.
            setdata(Me.Text, oldgoal, xarr, yarr)
        End If
        Me.Refresh()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Me.Refresh()
    End Sub

    Public Sub setlook(ByVal look As String)
        ' "Viktdiagram" needs an exact match, while the other kinds only need the title to start
        ' with their name. This allows titles that carry a suffix.
        If look = "Viktdiagram" Then
            goalstring = "Planenlig målvikt"
            Dim arr1() As String = {"Vikt", "BMI"}
            fillcombobox(arr1)
            ComboBox1.Visible = True
            CheckBox3.Text = "Vikt"
            CheckBox4.Text = "Målvikt"
            ComboBox1.Text = ComboBox1.Items.Item(0)
        End If

        If look = "Träningsdiagram" Then
            CheckBox3.Text = "Kcal"
            CheckBox4.Text = "Plan"
            goalstring = "Planenlig förbränning"
            ComboBox1.Visible = False
        End If

        If look.StartsWith("Intagsdiagram") Then
            Dim arr As String() = {"Totalt", "Kolhydrater", "Protein", "Fett"}
            fillcombobox(arr)
            CheckBox3.Text = "Kcal"
            CheckBox4.Text = "Plan"
            goalstring = "Planenligt intag"
            ComboBox1.Visible = True
            ComboBox1.Text = ComboBox1.Items.Item(0)
        End If
        If look.StartsWith("Dagboksdiagram") Then
            CheckBox3.Text = "Värde"
            ComboBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The value is read as centimetres by setgoalweight, which divides it by 100.
    ''' </summary>
    Public Sub setlength(ByVal l As Double)
        length = l
    End Sub

    Public Sub setgoalweight(ByVal gw As Double)
        goalweight = gw
        ' This depends on setlength having run first. A length of 0 gives an infinite factor
        ' rather than an exception, because this is Double division. Example: length 180 gives 1 /
        ' 1.8² ≈ 0.3086, so a goal weight of 75 gives a goal BMI of about 23.1.
        bmifactor = 1 / (length / 100) ^ 2
        goalbmi = goalweight * bmifactor
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Selection changes can fire before setref has supplied the ListView. Returning here also
        ' keeps the handler from writing into yarr before it exists.
        If lv Is Nothing Then Exit Sub 'Löser problem med initialize componet for loopar :s
        ' The branch is chosen by the title prefix. setdata replaces the title with one that keeps
        ' the same prefix, so later selections land in the same branch. The column values are
        ' written into the existing yarr in place, so it must be at least as long as lv.Items.
        If Me.Text.StartsWith("Intagsdiagram") Then
            Dim selectiontext As String = "Intagsdiagram"
            ' goaltosend is an Integer, so each macro goal is rounded to a whole number before it
            ' reaches setdata.
            Dim goaltosend As Integer = goalkcal
            Dim count As Integer

            If ComboBox1.SelectedIndex = 0 Then
                selectiontext = String.Concat(selectiontext, ", kcal totalt")
                For count = 0 To lv.Items.Count - 1
                    ' The sub-item text is converted to Double implicitly, so text that is not a
                    ' number throws here.
                    yarr(count) = lv.Items.Item(count).SubItems.Item(1).Text
                Next
                goaltosend = goalkcal

            ElseIf ComboBox1.SelectedIndex = 1 Then
                selectiontext = String.Concat(selectiontext, ", kcal kolhydrater")
                For count = 0 To lv.Items.Count - 1
                    yarr(count) = lv.Items.Item(count).SubItems.Item(2).Text
                Next
                goaltosend = goalk

            ElseIf ComboBox1.SelectedIndex = 2 Then
                selectiontext = String.Concat(selectiontext, ", kcal protein")
                For count = 0 To lv.Items.Count - 1
                    yarr(count) = lv.Items.Item(count).SubItems.Item(3).Text
                Next
                goaltosend = goalp

            ElseIf ComboBox1.SelectedIndex = 3 Then
                selectiontext = String.Concat(selectiontext, ", kcal fett")
                For count = 0 To lv.Items.Count - 1
                    yarr(count) = lv.Items.Item(count).SubItems.Item(4).Text
                Next
                goaltosend = goalf
            End If
            setdata(selectiontext, goaltosend, xarr, yarr)
        End If

        If Me.Text.StartsWith("Dagboksdiagram") Then
            Dim selind As Integer
            Dim seltext As String = "Dagboksdiagram"
            Dim count As Integer
            selind = 0
            ' A SelectedIndex of -1 (no selection) falls back to the first item's name. A goal of
            ' -1 makes setdata skip all goal handling.
            If Me.ComboBox1.SelectedIndex > 0 Then selind = Me.ComboBox1.SelectedIndex
            seltext = seltext & ", prestationsvärden för " & Me.ComboBox1.Items(selind).text

            For count = 0 To lv.Items.Count - 1
                yarr(count) = lv.Items.Item(count).SubItems.Item(3).Text
            Next
            setdata(seltext, -1, xarr, yarr)
        End If
        If Me.Text.StartsWith("Viktdiagram") Then
            Dim selectiontext As String = "Viktdiagram"
            Dim count As Integer
            If Me.ComboBox1.SelectedIndex = 0 Then
                selectiontext = String.Concat(selectiontext, ", kg")
                goalstring = "Planenlig målvikt"
                For count = 0 To lv.Items.Count - 1
                    yarr(count) = lv.Items.Item(count).SubItems.Item(1).Text
                Next
                setdata(selectiontext, goalweight, xarr, yarr)

                CheckBox3.Text = "Vikt"
                CheckBox4.Text = "Målvikt"

            ElseIf Me.ComboBox1.SelectedIndex = 1 Then
                selectiontext = String.Concat(selectiontext, ", Body Mass Index (BMI)")
                goalstring = "Planenligt BMI"
                For count = 0 To lv.Items.Count - 1
                    ' The stored weight is turned into BMI with the factor from setgoalweight. For
                    ' example, 81 kg times 0.3086 gives about 25.0.
                    yarr(count) = lv.Items.Item(count).SubItems.Item(1).Text * bmifactor
                Next
                setdata(selectiontext, goalbmi, xarr, yarr)

                CheckBox3.Text = "BMI"
                CheckBox4.Text = "Mål-BMI"
            End If
        End If
        Me.Refresh()
    End Sub

    Public Sub disableGoal()
        ' If the box was ticked, unchecking it raises CheckBox4_CheckedChanged, which hides the
        ' current goal before the box is disabled.
        CheckBox4.Checked = False
        CheckBox4.Enabled = False
        CheckBox4.Text = "Mål"
    End Sub

    Public Sub setref(ByVal lv As ListView)
        Me.lv = lv
    End Sub


    Public Sub setKPFgoals(ByVal k As Double, ByVal p As Double, ByVal f As Double)
        goalk = k
        goalp = p
        goalf = f
        ' The total goal is the sum of the three parts. It is used when the first ComboBox entry
        ' is selected.
        goalkcal = k + p + f
    End Sub

    Public Sub fillcombobox(ByVal arr As String())
        ' The items are added in array order, so each ComboBox index matches the positions that
        ' ComboBox1_SelectedIndexChanged tests.
        ComboBox1.Items.Clear()


        Dim count As Integer
        For count = 0 To arr.Length - 1
            ComboBox1.Items.Add(arr(count))
        Next

    End Sub

End Class
