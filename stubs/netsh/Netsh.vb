' Stand-in for the Windows netsh, for running IpChanger off Windows. It takes the two commands
' that IpChanger sends,
'   netsh interface ip set address name="<adapter>" source= dhcp|static [addr= x mask= y gateway= z gwmetric= n]
'   netsh interface ip set dns name="<adapter>" source= dhcp|static [addr= x register=primary]
' and records the settings under the adapter's TCP/IP key in HKLM, as Windows would have them.
' It configures no real adapter and sends no traffic.
Module Netsh

  Private Const InterfacesKey As String = "System\CurrentControlSet\Services\TcpIp\Parameters\Interfaces\"

  Function Main(ByVal Args() As String) As Integer
    ' "key= value" comes as two words and "key=value" as one; both give key -> value.
    Dim Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Dim Words As New List(Of String)
    Dim i As Integer = 0
    Do While i < Args.Length
      Dim At As Integer = Args(i).IndexOf("="c)
      If At < 0 Then
        Words.Add(Args(i).ToLowerInvariant)
      ElseIf At = Args(i).Length - 1 AndAlso i + 1 < Args.Length Then
        Values(Args(i).TrimEnd("="c)) = Args(i + 1)
        i += 1
      Else
        Values(Args(i).Substring(0, At)) = Args(i).Substring(At + 1).Trim(""""c)
      End If
      i += 1
    Loop
    Dim Command As String = String.Join(" ", Words)
    If (Command <> "interface ip set address" AndAlso Command <> "interface ip set dns") _
      OrElse Not Values.ContainsKey("name") OrElse Not Values.ContainsKey("source") Then
      Console.Error.WriteLine("usage: netsh interface ip set address|dns name=<adapter> source= dhcp|static [addr= ...]")
      Return 1
    End If

    Dim Nic As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces().FirstOrDefault(Function(n) n.Name = Values("name"))
    If Nic Is Nothing Then
      Console.Error.WriteLine("The interface " & Values("name") & " was not found.")
      Return 1
    End If
    Dim IsDhcp As Boolean = Values("source").Equals("dhcp", StringComparison.OrdinalIgnoreCase)
    Using Key As RegistryKey = Registry.LocalMachine.CreateSubKey(InterfacesKey & Nic.Id)
      If Command.EndsWith("dns") Then
        Key.SetValue("NameServer", If(IsDhcp, "", Values("addr")))
      ElseIf IsDhcp Then
        ' What a DHCP server gave the adapter is taken from its real current settings.
        Dim Props As IPInterfaceProperties = Nic.GetIPProperties()
        Dim Address As UnicastIPAddressInformation = Props.UnicastAddresses.FirstOrDefault(Function(a) a.Address.AddressFamily = AddressFamily.InterNetwork)
        Key.SetValue("EnableDHCP", 1, RegistryValueKind.DWord)
        Key.SetValue("DhcpIPAddress", If(Address Is Nothing, "0.0.0.0", Address.Address.ToString))
        Key.SetValue("DhcpSubnetMask", If(Address Is Nothing, "0.0.0.0", Address.IPv4Mask.ToString))
        Dim Gateways() As String = Props.GatewayAddresses.Where(Function(g) g.Address.AddressFamily = AddressFamily.InterNetwork).Select(Function(g) g.Address.ToString).ToArray
        If Gateways.Length > 0 Then
          Key.SetValue("DhcpDefaultGateway", Gateways, RegistryValueKind.MultiString)
        Else
          Key.DeleteValue("DhcpDefaultGateway", False)
        End If
        Key.SetValue("DhcpNameServer", String.Join(" ", Props.DnsAddresses.Where(Function(d) d.AddressFamily = AddressFamily.InterNetwork)))
      Else
        Key.SetValue("EnableDHCP", 0, RegistryValueKind.DWord)
        Key.SetValue("IPAddress", New String() {Values("addr")}, RegistryValueKind.MultiString)
        Key.SetValue("SubnetMask", New String() {Values("mask")}, RegistryValueKind.MultiString)
        Key.SetValue("DefaultGateway", New String() {Values("gateway")}, RegistryValueKind.MultiString)
      End If
    End Using
    Return 0
  End Function

End Module
