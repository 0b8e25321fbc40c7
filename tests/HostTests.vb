Imports System.Net.NetworkInformation

''' <summary>
''' The adapters, their current settings as Windows keeps them in the registry, Apply through
''' netsh (the stand-in in stubs/ here) and Copy.
''' </summary>
Public Class HostTests

  ''' <summary>
  ''' Writes a static setup into the chosen adapter's TCP/IP key the way Windows keeps it, with
  ''' address, mask and gateway as one-element multi-strings, then clicks Show so Main reads it
  ''' back.
  ''' </summary>
  Private Shared Sub WriteStatic(ByVal f As Main)
    ' The key that ChooseAdapter returns is opened for writing; Using closes it before Show reads
    ' the values.
    Using Key As RegistryKey = Ui.ChooseAdapter(f)
      Key.SetValue("EnableDHCP", 0, RegistryValueKind.DWord)
      Key.SetValue("IPAddress", {"192.0.2.10"}, RegistryValueKind.MultiString)
      Key.SetValue("SubnetMask", {"255.255.255.0"}, RegistryValueKind.MultiString)
      Key.SetValue("DefaultGateway", {"192.0.2.1"}, RegistryValueKind.MultiString)
      ' Two servers in one plain string, joined by a comma, which Main is expected to split.
      Key.SetValue("NameServer", "192.0.2.53,192.0.2.54")
    End Using
    f.CmdShow.PerformClick()
  End Sub

  <Fact>
  Sub ChoosingAnAdapterShowsItsDescription()
    Ui.WithMain(Sub(f)
                  Ui.ChooseAdapter(f).Close()
                  Dim Nic As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces.First(Function(n) n.Name = f.CboInterface.Text)
                  ' Choosing an adapter puts its NetworkInterface.Id into TxtTemp, the name of the
                  ' registry key that ChooseAdapter opens.
                  Assert.Equal(Nic.Id, f.TxtTemp.Text)
                  Assert.Equal(Nic.Description, f.LblDesc.Text)
                End Sub)
  End Sub

  <Fact>
  Sub ShowAndApplyAskForAnAdapterFirst()
    Ui.WithMain(Sub(f)
                  f.CmdShow.PerformClick()
                  Assert.Equal("Please choose a network adapter.", f.StaLblNotify.Text)
                  ' The status is cleared between the clicks, so the second assert proves that
                  ' CmdChange set the message itself.
                  f.StaLblNotify.Text = ""
                  f.CmdChange.PerformClick()
                  Assert.Equal("Please choose a network adapter.", f.StaLblNotify.Text)
                End Sub)
  End Sub

  <Fact>
  Sub ShowsStaticSettingsWithDnsServersSplitAtTheComma()
    Ui.WithMain(Sub(f)
                  WriteStatic(f)
                  Assert.Equal("The current settings of the adapter are shown.", f.StaLblNotify.Text)
                  Assert.Equal("Static", f.LblDHCP.Text)
                  Assert.Equal("192.0.2.10", f.CurIpAddr.IpAddress)
                  Assert.Equal("255.255.255.0", f.CurSubMask.IpAddress)
                  Assert.Equal("192.0.2.1", f.CurGwAddr.IpAddress)
                  Assert.Equal("192.0.2.53", f.LblDNS1.Text)
                  Assert.Equal("192.0.2.54", f.LblDNS2.Text)
                  ' A second DNS server makes LblDNS2 visible.
                  Assert.True(f.LblDNS2.Visible)
                End Sub)
  End Sub

  <Fact>
  Sub ShowsDhcpSettingsWithDnsServersSplitAtTheSpace()
    Ui.WithMain(Sub(f)
                  Using Key As RegistryKey = Ui.ChooseAdapter(f)
                    ' Under DHCP the values have Dhcp-prefixed names, and DhcpNameServer separates
                    ' servers with a space rather than a comma.
                    Key.SetValue("EnableDHCP", 1, RegistryValueKind.DWord)
                    Key.SetValue("DhcpIPAddress", "192.0.2.20")
                    Key.SetValue("DhcpSubnetMask", "255.255.0.0")
                    ' With False, DeleteValue does not throw when the value is absent. With no
                    ' gateway the control gets "N/A", which the setter puts whole into the first
                    ' field, so IpAddress reads back "N/A..." with three empty fields.
                    Key.DeleteValue("DhcpDefaultGateway", False)
                    Key.SetValue("DhcpNameServer", "192.0.2.53 192.0.2.54")
                  End Using
                  f.CmdShow.PerformClick()
                  Assert.Equal("DHCP", f.LblDHCP.Text)
                  Assert.Equal("192.0.2.20", f.CurIpAddr.IpAddress)
                  Assert.Equal("255.255.0.0", f.CurSubMask.IpAddress)
                  Assert.Equal("N/A...", f.CurGwAddr.IpAddress)
                  Assert.Equal("192.0.2.53", f.LblDNS1.Text)
                  Assert.Equal("192.0.2.54", f.LblDNS2.Text)
                End Sub)
  End Sub

  <Fact>
  Sub ApplyManualSetsTheEditedAddressThroughNetsh()
    Ui.WithMain(Sub(f)
                  Ui.ChooseAdapter(f).Close()
                  f.OptDisableDHCP.Checked = True
                  f.IpAddrCtl.IpAddress = "192.0.2.77"
                  f.SubMask.IpAddress = "255.255.255.128"
                  f.GwAddrCtl.IpAddress = "192.0.2.1"
                  f.DnsAddrCtl.IpAddress = "192.0.2.53"
                  ' Apply asks first; Ui's timer clicks "Yes" while the box is modal.
                  Ui.Answer("Yes")
                  f.CmdChange.PerformClick()
                  ' The Netsh module's static branch writes IPAddress, SubnetMask and
                  ' DefaultGateway, and its dns command writes NameServer, which is why the shown
                  ' values match the edited ones.
                  Assert.Equal("The settings have been applied.", f.StaLblNotify.Text)
                  Assert.True(f.CmdChange.Enabled)
                  Assert.Equal("Static", f.LblDHCP.Text)
                  Assert.Equal("192.0.2.77", f.CurIpAddr.IpAddress)
                  Assert.Equal("255.255.255.128", f.CurSubMask.IpAddress)
                  Assert.Equal("192.0.2.1", f.CurGwAddr.IpAddress)
                  Assert.Equal("192.0.2.53", f.LblDNS1.Text)
                End Sub)
  End Sub

  <Fact>
  Sub ApplyDhcpShowsTheAdaptersOwnAddress()
    Ui.WithMain(Sub(f)
                  WriteStatic(f)
                  Ui.Answer("Yes")
                  f.CmdChange.PerformClick()
                  ' With source dhcp, Netsh copies the adapter's real IPv4 address into
                  ' DhcpIPAddress, so the expected address comes from the live adapter, not from
                  ' WriteStatic.
                  Dim Props As IPInterfaceProperties = NetworkInterface.GetAllNetworkInterfaces.First(Function(n) n.Name = f.CboInterface.Text).GetIPProperties
                  Assert.Equal("DHCP", f.LblDHCP.Text)
                  Assert.Equal(Props.UnicastAddresses.First(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork).Address.ToString, f.CurIpAddr.IpAddress)
                  Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\TcpIp\Parameters\Interfaces\" & f.TxtTemp.Text)
                    ' The dns command with source dhcp writes an empty NameServer.
                    Assert.Equal("", Key.GetValue("NameServer"))
                  End Using
                End Sub)
  End Sub

  <Fact>
  Sub CopyFillsTheEditorFromTheCurrentSettings()
    Ui.WithMain(Sub(f)
                  WriteStatic(f)
                  f.OptDisableDHCP.Checked = True
                  ' One answer per click: "No" leaves the editor on the selected sample profile,
                  ' and "Yes" copies the shown current settings into it.
                  Ui.Answer("No", "Yes")
                  f.CmdCopy.PerformClick()
                  Assert.Equal("192.168.0.1", f.IpAddrCtl.IpAddress)
                  f.CmdCopy.PerformClick()
                  Assert.Equal("192.0.2.10", f.IpAddrCtl.IpAddress)
                  Assert.Equal("255.255.255.0", f.SubMask.IpAddress)
                  Assert.Equal("192.0.2.1", f.GwAddrCtl.IpAddress)
                  ' Only the first server of the comma-separated pair goes into the single DNS
                  ' field.
                  Assert.Equal("192.0.2.53", f.DnsAddrCtl.IpAddress)
                End Sub)
  End Sub

End Class
