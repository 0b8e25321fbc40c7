''' <summary>
''' The profiles kept in IpList.xml in the working folder, edited with the editor that the Manual
''' option shows.
''' </summary>
Public Class ProfileTests

  ''' <summary>
  ''' Builds one IpSetting the way the list file holds it: the ID as an attribute, the fields as
  ''' child elements, and a description made from the name, so "Home" gives "Home network".
  ''' </summary>
  Private Shared Function Profile(ByVal ID As Integer, ByVal Name As String, ByVal IpAddress As String) As XElement
    Return <IpSetting ID=<%= ID %>><Name><%= Name %></Name><IpAddress><%= IpAddress %></IpAddress>
             <SubnetMask>255.255.255.0</SubnetMask><DefaultGateway>192.0.2.1</DefaultGateway>
             <DNS1>192.0.2.53</DNS1><Description><%= Name %> network</Description></IpSetting>
  End Function

  Private Shared ReadOnly Property TwoProfiles() As XElement
    Get
      ' IDs 1 and 4 leave a gap, so a new profile's ID shows that it follows the highest ID: the
      ' next one is 5, where counting the profiles would give 3.
      Return <IPv4Settings><%= Profile(1, "Office", "192.0.2.10") %><%= Profile(4, "Home", "192.0.2.40") %></IPv4Settings>
    End Get
  End Property

  Private Shared Function Saved() As XElement()
    ' The file is read again on each call, so the asserts see what was written to disk, not what
    ' the form holds.
    Return XElement.Load("IpList.xml").Elements("IpSetting").ToArray
  End Function

  Private Shared Sub DoubleClick(ByVal c As Control)
    ' OnDoubleClick is protected on Control, so reflection calls it to raise DoubleClick without a
    ' real mouse.
    GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
  End Sub

  <Fact>
  Sub FirstStartCreatesTheSampleAndSelectsIt()
    Ui.WithMain(Sub(f)
                  ' With no IpList given, the folder starts empty and Main writes a single Sample
                  ' profile with ID 1.
                  Dim Sample As XElement = Saved.Single
                  Assert.Equal("1", Sample.@ID)
                  Assert.Equal("Sample", Sample.<Name>.Value)
                  ' Tree nodes are named by profile ID.
                  Assert.Equal("1", f.TreeView.SelectedNode.Name)
                  Assert.Equal("192.168.0.1", f.IpAddrCtl.IpAddress)
                  Assert.Equal("255.255.255.0", f.SubMask.IpAddress)
                  Assert.Equal("This is an example.", f.RtbDesc.Text)
                End Sub)
  End Sub

  <Fact>
  Sub SelectingAProfileFillsTheEditor()
    Ui.WithMain(Sub(f)
                  Assert.Equal("Office", f.TreeView.SelectedNode.Text)
                  ' The first profile is selected as Main opens; selecting the second node fills
                  ' the editor from it.
                  f.TreeView.SelectedNode = f.TreeView.Nodes(0).Nodes(1)
                  Assert.Equal("192.0.2.40", f.IpAddrCtl.IpAddress)
                  Assert.Equal("192.0.2.1", f.GwAddrCtl.IpAddress)
                  Assert.Equal("192.0.2.53", f.DnsAddrCtl.IpAddress)
                  Assert.Equal("Home network", f.RtbDesc.Text)
                End Sub, TwoProfiles)
  End Sub

  <Fact>
  Sub SaveOverwritesTheSelectedProfileOnlyWhenConfirmed()
    Ui.WithMain(Sub(f)
                  f.OptDisableDHCP.Checked = True
                  f.IpAddrCtl.IpAddress = "192.0.2.11"
                  f.RtbDesc.Text = "Changed"
                  Ui.Answer("No")
                  f.CmdSave.PerformClick()
                  ' After "No" the file still holds the old address.
                  Assert.Equal("192.0.2.10", Saved(0).<IpAddress>.Value)
                  Ui.Answer("Yes")
                  f.CmdSave.PerformClick()
                  Assert.Equal("192.0.2.11", Saved(0).<IpAddress>.Value)
                  Assert.Equal("Changed", Saved(0).<Description>.Value)
                  ' Only the selected profile is overwritten; the second keeps its address.
                  Assert.Equal("192.0.2.40", Saved(1).<IpAddress>.Value)
                  Assert.Equal("The profile has been saved.", f.StaLblNotify.Text)
                End Sub, TwoProfiles)
  End Sub

  <Fact>
  Sub SaveAsAddsAProfileWithTheNextId()
    Ui.WithMain(Sub(f)
                  f.OptDisableDHCP.Checked = True
                  f.IpAddrCtl.IpAddress = "192.0.2.50"
                  ' Cancel on the name box adds nothing; "=Lab" then types the name and presses
                  ' OK.
                  Ui.Answer("Cancel")
                  f.CmdSaveAs.PerformClick()
                  Assert.Equal(2, Saved.Length)
                  Ui.Answer("=Lab")
                  f.CmdSaveAs.PerformClick()
                  Dim Added As XElement = Saved.Last
                  ' The highest ID is 4, so the new profile gets 5.
                  Assert.Equal("5", Added.@ID)
                  Assert.Equal("Lab", Added.<Name>.Value)
                  Assert.Equal("192.0.2.50", Added.<IpAddress>.Value)
                  Assert.Equal({"Office", "Home", "Lab"}, f.TreeView.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                End Sub, TwoProfiles)
  End Sub

  <Fact>
  Sub DoubleClickRenamesTheProfileUnlessTheNameIsEmptyOrUnchanged()
    Ui.WithMain(Sub(f)
                  Dim Before As String = IO.File.ReadAllText("IpList.xml")
                  ' The first answer types an empty name, the second presses OK on the box as it
                  ' opens; neither may change the file, compared as whole text.
                  Ui.Answer("=", "OK")
                  DoubleClick(f.TreeView)
                  DoubleClick(f.TreeView)
                  Assert.Equal(Before, IO.File.ReadAllText("IpList.xml"))
                  Ui.Answer("=Branch office")
                  DoubleClick(f.TreeView)
                  Assert.Equal("Branch office", Saved(0).<Name>.Value)
                  Assert.Equal("Branch office", f.TreeView.Nodes(0).Nodes(0).Text)
                  Assert.Equal("The profile has been renamed.", f.StaLblNotify.Text)
                End Sub, TwoProfiles)
  End Sub

  <Fact>
  Sub DeleteRemovesTheProfileWhenConfirmed()
    Ui.WithMain(Sub(f)
                  f.OptDisableDHCP.Checked = True
                  Ui.Answer("No")
                  f.CmdDel.PerformClick()
                  Assert.Equal(2, Saved.Length)
                  Ui.Answer("Yes")
                  f.CmdDel.PerformClick()
                  Assert.Equal("Home", Saved.Single.<Name>.Value)
                  Assert.Equal("Home", f.TreeView.Nodes(0).Nodes.Cast(Of TreeNode).Single.Text)
                  Assert.Equal("The profile has been deleted.", f.StaLblNotify.Text)
                End Sub, TwoProfiles)
  End Sub

  <Fact>
  Sub ReloadListRebuildsTheTreeFromTheFile()
    Ui.WithMain(Sub(f)
                  ' The file is replaced under the running form, and only Reload brings the new
                  ' profiles in, selecting the first.
                  TwoProfiles.Save("IpList.xml")
                  f.ReloadListToolStripMenuItem.PerformClick()
                  Assert.Equal({"Office", "Home"}, f.TreeView.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                  Assert.Equal("192.0.2.10", f.IpAddrCtl.IpAddress)
                End Sub)
  End Sub

End Class
