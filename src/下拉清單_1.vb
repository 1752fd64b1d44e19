Namespace RALSATEC
    ' The pick list for 23 items or more (CB選擇清單): lists PPBB(0..NN1) and returns the pick in PPAA, "" when none.
    Public Class 下拉清單_1
        Inherits Form
        ''' <summary>
        ''' Rows show the PPBB strings in order, so a row's index is the same as its PPBB index.
        ''' </summary>
        Friend WithEvents ListBox1 As New ListBox With {.Dock = DockStyle.Fill, .Font = New Font("微軟正黑體", 11.25!, FontStyle.Bold), .IntegralHeight = False}
        ''' <summary>
        ''' Only a click on a row sets this flag; Closed uses it to tell a pick from a close without
        ''' one.
        ''' </summary>
        Dim 有選擇 As Boolean

        Public Sub New()
            Me.ClientSize = New Size(322, 470)
            Me.ControlBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Text = "選擇清單"
            Me.Controls.Add(ListBox1)
        End Sub

        Private Sub 下拉清單_1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            有選擇 = False
            ' Load clears the flag and refills the list from PPBB(0) to PPBB(NN1) inclusive; an
            ' NN1 below 0 leaves the list empty.
            ListBox1.Items.Clear()
            For i = 0 To NN1
                ListBox1.Items.Add(PPBB(i))
            Next
        End Sub

        Private Sub 下拉清單_1_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
            ' This runs after every close, including the one that follows a pick, so PPAA is
            ' cleared only when no row was chosen.
            If 有選擇 = False Then PPAA = ""
        End Sub

        Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
            ' Clearing the list can raise this event with nothing selected.
            If ListBox1.SelectedItem Is Nothing Then Exit Sub
            PPAA = ListBox1.SelectedItem.ToString
            有選擇 = True
            Me.Close()
        End Sub
    End Class
End Namespace
