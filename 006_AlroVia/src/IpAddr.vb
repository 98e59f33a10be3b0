''' <summary>
''' The IP address box of the main window: one number box per byte, read and set together as
''' "a.b.c.d". IpAddr_ValueChange is raised whenever one of the boxes changes.
''' </summary>
Public Class IpAddr
    Inherits System.Windows.Forms.UserControl

    Public Event IpAddr_ValueChange(ByVal sender As Object, ByVal e As EventArgs)

    Friend WithEvents txtIp1 As New TextBox
    Friend WithEvents txtIp2 As New TextBox
    Friend WithEvents txtIp3 As New TextBox
    Friend WithEvents txtIp4 As New TextBox

    Public Sub New()
        Dim x As Integer = 2
        Me.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        For Each t As TextBox In New TextBox() {txtIp1, txtIp2, txtIp3, txtIp4}
            t.BorderStyle = Windows.Forms.BorderStyle.None
            t.MaxLength = 3
            t.TextAlign = HorizontalAlignment.Center
            t.SetBounds(x, 2, 26, 16)
            Me.Controls.Add(t)
            ' A dot sits between two boxes.
            If t IsNot txtIp4 Then Me.Controls.Add(New Label With {.Text = ".", .AutoSize = False, .Bounds = New Rectangle(x + 26, 2, 6, 16)})
            x += 32
        Next
    End Sub

    Public Property Addr1() As Integer
        Get
            Return CInt(Val(txtIp1.Text))
        End Get
        Set(ByVal value As Integer)
            txtIp1.Text = value
        End Set
    End Property

    Public Property Addr2() As Integer
        Get
            Return CInt(Val(txtIp2.Text))
        End Get
        Set(ByVal value As Integer)
            txtIp2.Text = value
        End Set
    End Property

    Public Property Addr3() As Integer
        Get
            Return CInt(Val(txtIp3.Text))
        End Get
        Set(ByVal value As Integer)
            txtIp3.Text = value
        End Set
    End Property

    Public Property Addr4() As Integer
        Get
            Return CInt(Val(txtIp4.Text))
        End Get
        Set(ByVal value As Integer)
            txtIp4.Text = value
        End Set
    End Property

    ''' <summary>
    ''' A value without four dot-separated parts throws, as ReadInitValue expects of a bad init.xml.
    ''' </summary>
    Public Property IpAddress() As String
        Get
            Return Addr1 & "." & Addr2 & "." & Addr3 & "." & Addr4
        End Get
        Set(ByVal value As String)
            Dim Part() As String = Split(value, ".")
            txtIp1.Text = Part(0)
            txtIp2.Text = Part(1)
            txtIp3.Text = Part(2)
            txtIp4.Text = Part(3)
        End Set
    End Property

    Private Sub txtIp_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIp1.TextChanged, txtIp2.TextChanged, txtIp3.TextChanged, txtIp4.TextChanged
        RaiseEvent IpAddr_ValueChange(Me, e)
    End Sub

    Private Sub txtIp_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtIp1.KeyPress, txtIp2.KeyPress, txtIp3.KeyPress, txtIp4.KeyPress
        ' Only digits and editing keys reach the boxes.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar))
    End Sub
End Class
