''' <summary>
''' Turns a left click on either of two plot panels into data coordinates shown in text boxes. Each
''' panel uses its own entry (index 1 or 2) in the scale, minimum, multiplier and format arrays.
''' </summary>
Public Class F_TTestGraph
    ''' <summary>
    ''' Pixels per data unit; index 0 is unused.
    ''' </summary>
    Public ScaleX(2) As Single
    Public ScaleY(2) As Single
    Public MinX(2) As Single
    Public MinY(2) As Single
    Public AzScX(2) As Single
    Public AzScY(2) As Single
    Public DgtsX(2) As String
    Public DgtsY(2) As String
    ''' <summary>
    ''' Pixel margin between the panel's left and bottom edges and the plot origin.
    ''' </summary>
    Public rand As Byte
    Private Sub F_TTestGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ScaleX(1) = 20
        ScaleY(1) = 20
        ScaleX(2) = 20
        ScaleY(2) = 20
        MinX(1) = 0
        MinY(1) = 0
        MinX(2) = 0
        MinY(2) = 0
        rand = 5
    End Sub
    Private Sub P_Graph1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_Graph1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim x, y As Single
            ' With margin 5, scale 20 and minimum 0, a click at e.X = 45 gives (45 - 5) / 20 + 0 =
            ' 2.
            x = (e.X - rand) / ScaleX(1) + MinX(1)
            ' Screen Y grows downward, so the distance is measured up from the bottom edge.
            y = (P_Graph1.Height - rand - e.Y) / ScaleY(1) + MinY(1)
            ' The data value is multiplied by AzScX and formatted with the DgtsX format string.
            T_X1.Text = (x * AzScX(1)).ToString(DgtsX(1))
            T_Y1.Text = (y * AzScY(1)).ToString(DgtsY(1))
        End If
    End Sub
    Private Sub P_Graph2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P_Graph2.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim x, y As Single
            x = (e.X - rand) / ScaleX(2) + MinX(2)
            y = (P_Graph1.Height - rand - e.Y) / ScaleY(2) + MinY(2)
            T_X2.Text = (x * AzScX(2)).ToString(DgtsX(2))
            T_Y2.Text = (y * AzScY(2)).ToString(DgtsY(2))
        End If
    End Sub
End Class
