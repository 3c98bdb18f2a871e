''' <summary>
''' Lists today's training from the details2 list Form1 holds. Removing rows removes them from
''' that same list and collects their kcal in delkcal for Form1 to subtract.
''' </summary>
Public Class Form12

    Public Sub New(ByVal details2 As ArrayList)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.details2 = details2
        delkcal = 0

        ' Each entry is name, session time (min) and kcal, all as strings.
        For Each deta2 As String() In details2
            Dim lvi As New ListViewItem(deta2(0))
            lvi.SubItems.Add(deta2(1))
            lvi.SubItems.Add(deta2(2))
            lvi.Tag = deta2
            ListView1.Items.Add(lvi)
        Next
    End Sub

    Private details2 As ArrayList
    Public delkcal As Double

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The selected rows are collected first, since removing items changes the list. Under
        ' Mono, SelectedItems stays empty until the list has a handle, so Selected is read instead.
        Dim selected As New ArrayList()
        For Each lvi As ListViewItem In ListView1.Items
            If lvi.Selected Then selected.Add(lvi)
        Next
        For Each lvi As ListViewItem In selected
            Dim deta2 As String() = CType(lvi.Tag, String())
            delkcal += CDbl(deta2(2))
            details2.Remove(deta2)
            ListView1.Items.Remove(lvi)
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
