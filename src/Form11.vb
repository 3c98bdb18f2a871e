''' <summary>
''' Lists today's foods from the details list Form1 holds. Removing rows removes them from that
''' same list and collects their energy in delk, delp and delf (kcal) for Form1 to subtract.
''' </summary>
Public Class Form11

    Public Sub New(ByVal details As ArrayList)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.details = details
        delk = 0
        delp = 0
        delf = 0

        ' Each entry is name, portion (g), carbohydrate, protein and fat (g), all as strings.
        For Each deta As String() In details
            Dim lvi As New ListViewItem(deta(0))
            lvi.SubItems.Add(deta(1))
            lvi.SubItems.Add(deta(2))
            lvi.SubItems.Add(deta(3))
            lvi.SubItems.Add(deta(4))
            lvi.Tag = deta
            ListView1.Items.Add(lvi)
        Next
    End Sub

    Private details As ArrayList
    Public delk As Double
    Public delp As Double
    Public delf As Double

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The selected rows are collected first, since removing items changes the list. Under
        ' Mono, SelectedItems stays empty until the list has a handle, so Selected is read instead.
        Dim selected As New ArrayList()
        For Each lvi As ListViewItem In ListView1.Items
            If lvi.Selected Then selected.Add(lvi)
        Next
        For Each lvi As ListViewItem In selected
            Dim deta As String() = CType(lvi.Tag, String())
            ' Same conversion and rounding as Form1.Button11_Click used when adding, so the
            ' subtraction cancels the addition exactly.
            delk += System.Math.Round(CDbl(deta(2)) * carb_kcal, 2)
            delp += System.Math.Round(CDbl(deta(3)) * prot_kcal, 2)
            delf += System.Math.Round(CDbl(deta(4)) * fat_kcal, 2)
            details.Remove(deta)
            ListView1.Items.Remove(lvi)
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
