''' <summary>
''' The IPv4 address control and the editor's checks that rest on it.
''' </summary>
Public Class ValidationTests

  ''' <summary>
  ''' Each row edits one field of the manual editor, then checks the message, the icon and whether
  ''' Save, Save As and Apply stay usable; the empty row checks the sample as loaded.
  ''' </summary>
  <Theory>
  <InlineData("", "", "All settings are valid.", True)>
  <InlineData("IpAddrCtl", "192.168.0.300", "The IP address is not valid.", False)>
  <InlineData("SubMask", "255.0.255.0", "The subnet mask is not valid.", False)>
  <InlineData("GwAddrCtl", "192.168.1.1", "The gateway is not in the subnet of the IP address.", False)>
  <InlineData("DnsAddrCtl", "", "The DNS server address is not valid" & vbCr & "The profile can still be saved and applied.", True)>
  Sub EditorChecksEveryEdit(ByVal Field As String, ByVal Value As String, ByVal Message As String, ByVal Usable As Boolean)
    Ui.WithMain(Sub(f)
                  f.OptDisableDHCP.Checked = True
                  If Field <> "" Then
                    ' The field is looked up by its name among TL's own controls.
                    CType(f.TL.Controls(Field), IPv4Ctl.IPv4Ctl).IpAddress = Value
                  End If
                  Assert.Equal(Message, f.LblNotify.Text)
                  Assert.NotNull(f.PbChkAll.Image)
                  Assert.Equal(Usable, f.CmdSave.Enabled)
                  Assert.Equal(Usable, f.CmdSaveAs.Enabled)
                  Assert.Equal(Usable, f.CmdChange.Enabled)
                  Assert.True(f.CmdDel.Enabled)
                End Sub)
  End Sub

  <Fact>
  Sub TypingIntoAFieldRaisesIpChanged()
    Dim Ctl As New IPv4Ctl.IPv4Ctl, Changes As Integer
    AddHandler Ctl.IpChanged, Sub() Changes += 1
    Ctl.IpAddress = "192.0.2.1"
    Ctl.Txt4.Text = "300"
    ' Two changes: one from setting IpAddress, during which Filling silences the four TextChanged
    ' events, and one from typing into Txt4.
    Assert.Equal(2, Changes)
    Assert.Equal("192.0.2.300", Ctl.IpAddress)
    ' 300 is over 255, so IsLegal fails even though Bits masks it with And 255.
    Assert.False(Ctl.IsLegal)
  End Sub

  <Fact>
  Sub AddressSplitsAtTheDotsAndTakesAnyText()
    Dim Ctl As New IPv4Ctl.IPv4Ctl
    Ctl.IpAddress = "192.0.2.1"
    Assert.Equal("192", Ctl.Txt1.Text)
    Assert.Equal("1", Ctl.Txt4.Text)
    ' 192 gives 11000000, 0 gives eight zeros, 2 gives 00000010 and 1 gives 00000001.
    Assert.Equal("11000000000000000000001000000001", Ctl.Bits)
    Ctl.IpAddress = ""
    Assert.Equal("", Ctl.IpAddress)
    ' An empty address leaves four empty fields, which TryParse rejects.
    Assert.False(Ctl.IsLegal)
    Ctl.IpAddress = "N/A"
    Assert.Equal("N/A", Ctl.Txt1.Text)
    Assert.False(Ctl.IsLegal)
    Ctl.IpAddress = "192.0.2"
    ' Three parts leave Txt4 empty.
    Assert.False(Ctl.IsLegal)
  End Sub

  <Fact>
  Sub MaskIsLegalOnlyWithContiguousOneBits()
    Dim Mask As New IPv4Ctl.IPv4Ctl With {.IsSubnetMask = True}
    Mask.IpAddress = "255.255.240.0"
    Assert.True(Mask.IsLegal)
    ' 255, 255 and 240 give 8 + 8 + 4 one-bits, so 20.
    Assert.Equal(20, Mask.NumofMaskBits)
    Mask.IpAddress = "255.255.0.255"
    Assert.False(Mask.IsLegal)
    Mask.NumofMaskBits = 25
    ' 25 ones fill three bytes and the top bit of the fourth, 10000000, which is 128.
    Assert.Equal("255.255.255.128", Mask.IpAddress)
    Dim Address As New IPv4Ctl.IPv4Ctl With {.IpAddress = "255.255.0.255"}
    ' The same text is legal in a control that is not a subnet mask.
    Assert.True(Address.IsLegal)
  End Sub

End Class
