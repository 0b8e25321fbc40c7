Namespace IPv4Ctl

  ''' <summary>
  ''' An IPv4 address edited in four fields. A subnet mask is legal only when its one-bits are
  ''' contiguous from the left.
  ''' </summary>
  Public Class IPv4Ctl

    Public Event IpChanged()

    Private Filling As Boolean

    Private ReadOnly Property Fields() As TextBox()
      Get
        Return New TextBox() {Txt1, Txt2, Txt3, Txt4}
      End Get
    End Property

    ''' <summary>
    ''' The fields joined by dots, or "" when they are all empty. Setting it splits the text at the
    ''' dots, so any text, such as "N/A", can be shown.
    ''' </summary>
    Public Property IpAddress() As String
      Get
        Dim Text As String = String.Join(".", Array.ConvertAll(Fields, Function(f) f.Text))
        If Text = "..." Then
          Return ""
        End If
        Return Text
      End Get
      Set(ByVal value As String)
        Dim Parts() As String = If(value, "").Split("."c)
        Dim Boxes() As TextBox = Fields
        Filling = True
        For i As Integer = 0 To 3
          Boxes(i).Text = If(i < Parts.Length, Parts(i), "")
        Next
        Filling = False
        RaiseEvent IpChanged()
      End Set
    End Property

    Public Property IsSubnetMask() As Boolean

    ''' <summary>
    ''' The number of one-bits of the mask. Setting it fills a subnet mask with that many one-bits.
    ''' </summary>
    Public Property NumofMaskBits() As Integer
      Get
        Return Bits.Replace("0", "").Length
      End Get
      Set(ByVal value As Integer)
        If IsSubnetMask Then
          Dim MaskBits As String = New String("1"c, value).PadRight(32, "0"c)
          IpAddress = String.Join(".", Array.ConvertAll(New Integer() {0, 8, 16, 24}, _
            Function(i) Convert.ToInt32(MaskBits.Substring(i, 8), 2).ToString))
        End If
      End Set
    End Property

    ''' <summary>
    ''' The address as 32 characters of "0" and "1". A field that is no number counts as 0.
    ''' </summary>
    Public ReadOnly Property Bits() As String
      Get
        Return String.Concat(Array.ConvertAll(Fields, _
          Function(f) Convert.ToString(CInt(Val(f.Text)) And 255, 2).PadLeft(8, "0"c)))
      End Get
    End Property

    Public ReadOnly Property IsLegal() As Boolean
      Get
        For Each f As TextBox In Fields
          Dim n As Integer
          If Not Integer.TryParse(f.Text, Globalization.NumberStyles.None, Nothing, n) OrElse n > 255 Then
            Return False
          End If
        Next
        Return Not IsSubnetMask OrElse Not Bits.TrimStart("1"c).Contains("1")
      End Get
    End Property

    Private Sub Field_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txt1.TextChanged, Txt2.TextChanged, Txt3.TextChanged, Txt4.TextChanged
      If Not Filling Then
        RaiseEvent IpChanged()
      End If
    End Sub

    ''' <summary>
    ''' Only digits are typed into a field; a dot moves on to the next field.
    ''' </summary>
    Private Sub Field_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt1.KeyPress, Txt2.KeyPress, Txt3.KeyPress, Txt4.KeyPress
      If e.KeyChar = "."c Then
        Me.SelectNextControl(CType(sender, Control), True, True, False, False)
      End If
      e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub
  End Class

End Namespace
