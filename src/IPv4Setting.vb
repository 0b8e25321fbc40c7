''' <summary>
''' One IPv4 address profile, as kept in IpList.xml and shown in the editor.
''' </summary>
Public Class IPv4Setting
  Public ID As String = ""
  Public Name As String = ""
  Public IpAddress As String = ""
  Public SubnetMask As String = ""
  Public GatewayAddress As String = ""
  Public DNS1 As String = ""
  Public Description As String = ""
End Class
