' Windows Forms window that shows the IPv4 settings of a chosen Ethernet adapter, keeps named
' address profiles in an XML file, and applies a profile by running netsh. Picking an adapter
' stores its ID in TxtTemp, and ShowInfo uses that ID to read the adapter's registry key. Profiles
' go from the XML file into the TreeView (LoadTree), from a selected node into the edit controls
' (UpdateList, AssignAddr), and from the controls back to the file (save, save as, rename,
' delete). Each edit re-runs CheckAllSettings, whose KeyIsOk and DnsIsOk flags decide which
' buttons are enabled and whether an apply or save may go ahead. Every file operation reloads the
' XML from disk, and new profile IDs come from MaxID, which LoadTree refreshes.
Imports System.Xml
Imports System.Threading
Imports System.Globalization

Public Class Main

  Private Const MaxNumofInterface As Integer = 10
  ''' <summary>
  ''' Adapter IDs in the same order as the CboInterface items, so a combo index picks the matching
  ''' ID. InitInterfaces sizes it one slot past the adapter count and fills only the Ethernet slots,
  ''' starting at 0.
  ''' </summary>
  Private InterfaceID() As String
  ''' <summary>
  ''' Adapter descriptions, kept in parallel with InterfaceID and shown in LblDesc for the selected
  ''' combo index.
  ''' </summary>
  Private Desc() As String
  ''' <summary>
  ''' Relative path, so the profile file is read and written in the process's current working
  ''' directory.
  ''' </summary>
  Private Const IpListFile As String = ".\IpList.xml"
  Private Const RootName As String = "IpSetting"
  ''' <summary>
  ''' Attribute that uniquely keys a profile; its value is also stored as the tree node's Name so
  ''' handlers can find the XML entry again.
  ''' </summary>
  Private Const IpSettingsID As String = "ID"
  Private Const IpSettingsName As String = "Name"
  Private Const IpSettingsIpAddr As String = "IpAddress"
  Private Const IpSettingsGwAddr As String = "DefaultGateway"
  Private Const IpSettingsMask As String = "SubnetMask"
  Private Const IpSettingsDNS1 As String = "DNS1"
  Private Const IpSettingsDesc As String = "Description"
  ''' <summary>
  ''' Form height while the manual-settings panel is shown, saved by SyncControls before collapsing
  ''' so it can be restored on expand.
  ''' </summary>
  Private MainLength As Integer
  ''' <summary>
  ''' Height of SplMain.Panel2 at the moment it was collapsed, subtracted from MainLength to shrink
  ''' the form.
  ''' </summary>
  Private Panel2Length As Integer

  ''' <summary>
  ''' Re-reads the adapter settings on demand. A selection is required because TxtTemp, the adapter
  ''' ID that ShowInfo uses, is set only by CboInterface_SelectedIndexChanged.
  ''' </summary>
  Private Sub CmdShowInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdShow.Click
    Dim mErrMsg As String = ""
    If CboInterface.Text = "" Then
      StaLblNotify.Text = LocMgr.GetString("prmMsg001")
      Exit Sub
    End If
    If ShowInfo(mErrMsg) Then
      StaLblNotify.Text = LocMgr.GetString("prmMsg002")
    Else
      StaLblNotify.Text = mErrMsg
    End If
  End Sub

  ''' <summary>
  ''' The startup order matters: adapters fill the combo first, then LoadTree(True) selects the
  ''' first profile, which raises AfterSelect and so UpdateList fills the edit controls.
  ''' </summary>
  Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    'Initialize to fetch Interface names
    Me.Icon = My.Resources.icoLogo
    InitInterfaces()
    LoadTree(True)
    ' Raises CheckedChanged, so SyncControls collapses the manual panel and shrinks the form; the
    ' window therefore opens in DHCP mode.
    Me.OptEnableDHCP.Checked = True

    'Initialize Image list for Treeview
    Dim ImgList As New ImageList
    ' The order of the images fixes the indices: 0 is the default, kept by the heading node, and
    ' LoadTree gives the profile leaves 1 (closed) and, when selected, 2 (opened).
    ImgList.Images.Add(My.Resources.pngNode)
    ImgList.Images.Add(My.Resources.icoClosed)
    ImgList.Images.Add(My.Resources.icoOpened)
    TreeView.ImageList = ImgList
    TreeView.ImageIndex = 0

    'Check language
    If Thread.CurrentThread.CurrentUICulture.ToString = "zh-CN" Then
      MnuChs.Checked = True
    Else
      MnuEng.Checked = True
    End If
  End Sub

  Private Sub CboInterface_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboInterface.SelectedIndexChanged
    Dim mErrMsg As String = ""
    ' The combo index maps straight into the parallel arrays because InitInterfaces added items
    ' and array entries in the same pass.
    TxtTemp.Text = InterfaceID(CboInterface.SelectedIndex)
    LblDesc.Text = Desc(CboInterface.SelectedIndex)
    If ShowInfo(mErrMsg) Then
      StaLblNotify.Text = LocMgr.GetString("prmMsg002")
    Else
      StaLblNotify.Text = mErrMsg
    End If
  End Sub

  Private Function ShowIP(ByRef errMsg As String) As Boolean
    'Not used
  End Function

  ''' <summary>
  ''' Reads the adapter's TCP/IP registry values and shows them in the "current" controls. It
  ''' returns False with the exception text in ErrMsg on any failure, so a missing key or value
  ''' becomes a message instead of a crash.
  ''' </summary>
  Private Function ShowInfo(ByRef ErrMsg As String) As Boolean
    Dim IpSetting As New IPv4Setting
    Dim regKey As Microsoft.Win32.RegistryKey = Nothing
    Try
      ' OpenSubKey yields Nothing when the adapter has no key, and the first GetValue then throws;
      ' the Catch turns that into a False result.
      regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\TcpIp\Parameters\Interfaces\" & Me.TxtTemp.Text)
      With regKey
        Dim isDHCP As String
        ' EnableDHCP is read as text, and only "1" selects the DHCP branch; any other value is
        ' treated as a static configuration.
        isDHCP = .GetValue("EnableDHCP").ToString
        If isDHCP = "1" Then  'Using DHCP
          LblDHCP.Text = LocMgr.GetString("prmMsg003")

          'IP Address
          '----------
          IpSetting.IpAddress = CStr(.GetValue("DhcpIPAddress"))
          CurIpAddr.IpAddress = IpSetting.IpAddress

          'Subnet mask
          '-----------
          IpSetting.SubnetMask = CStr(.GetValue("DhcpSubnetMask"))
          CurSubMask.IpAddress = IpSetting.SubnetMask

          'Gateway addr
          '------------
          If IsNothing(.GetValue("DhcpDefaultGateway")) Then
            CurGwAddr.IpAddress = "N/A"
          Else
            ' DhcpDefaultGateway holds a list of addresses, and only the first entry is shown.
            IpSetting.GatewayAddress = .GetValue("DhcpDefaultGateway")(0)
            CurGwAddr.IpAddress = IpSetting.GatewayAddress
          End If

          'DNS servers
          '-----------
          'Case 1: if the array is null, meaning there's no IP input for the interface.
          If IsNothing(.GetValue("DhcpNameServer")) Then
            LblDNS1.Text = "N/A"
            LblDNS2.Visible = False
          Else
            IpSetting.DNS1 = .GetValue("DhcpNameServer")
            If IpSetting.DNS1.Contains(" ") Then  'Multi-Dns
              LblDNS2.Visible = True
              LblDNS1.Text = IpSetting.DNS1.Substring(0, (IpSetting.DNS1.IndexOf(" ")))
              LblDNS2.Text = IpSetting.DNS1.Substring(IpSetting.DNS1.IndexOf(" ") + 1)
            Else
              LblDNS2.Visible = False
              LblDNS1.Text = IpSetting.DNS1
            End If
          End If
        Else  'Using Static IP
          LblDHCP.Text = LocMgr.GetString("prmMsg004")

          'IP Address
          '----------
          IpSetting.IpAddress = .GetValue("IPAddress")(0)
          CurIpAddr.IpAddress = IpSetting.IpAddress

          'Subnet Mask
          '-----------
          IpSetting.SubnetMask = .GetValue("SubnetMask")(0)
          CurSubMask.IpAddress = IpSetting.SubnetMask

          'Gateway Addr
          '------------
          If .GetValue("DefaultGateway").length > 0 Then
            IpSetting.GatewayAddress = .GetValue("DefaultGateway")(0)
          Else
            IpSetting.GatewayAddress = ""
          End If
          CurGwAddr.IpAddress = IpSetting.GatewayAddress

          'DNS servers
          '-----------
          'Case 1: if the array is nothing, meaning there's no IP input for the interface.
          If IsNothing(.GetValue("NameServer")) Then
            IpSetting.DNS1 = ""
            LblDNS1.Text = "N/A"
            LblDNS2.Visible = False
          Else
            IpSetting.DNS1 = .GetValue("NameServer")
            If IpSetting.DNS1.Contains(",") Then  'Multi-Dns
              LblDNS2.Visible = True
              LblDNS1.Text = IpSetting.DNS1.Substring(0, (IpSetting.DNS1.IndexOf(",")))
              LblDNS2.Text = IpSetting.DNS1.Substring(IpSetting.DNS1.IndexOf(",") + 1)
            Else
              LblDNS2.Visible = False
              LblDNS1.Text = IpSetting.DNS1
            End If
          End If
        End If
      End With
      regKey.Close()
      ErrMsg = ""
      Return True
    Catch ex As Exception
      ' On failure the key may already be open, so it is closed here as well as on the success
      ' path.
      If Not IsNothing(regKey) Then regKey.Close()
      ErrMsg = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Fills the adapter combo and the parallel ID and description arrays from the system's network
  ''' interfaces.
  ''' </summary>
  Private Sub InitInterfaces()
    Dim nfi As Net.NetworkInformation.NetworkInterface
    Dim nics As Net.NetworkInformation.NetworkInterface()
    Dim i As Integer = 0

    'This routine was rewrote, allowing more network interfaces.
    nics = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
    ReDim InterfaceID(nics.Length)
    ReDim Desc(nics.Length)
    With CboInterface.Items
      .Clear()
      For Each nfi In nics
        ' Only Ethernet-type adapters are listed, and i advances only for those, which keeps the
        ' array index equal to the combo index.
        If nfi.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet Then
          .Add(nfi.Name)
          InterfaceID(i) = nfi.Id
          Desc(i) = nfi.Description
          i = i + 1
        End If
      Next
    End With
    StaLblNotify.Text = LocMgr.GetString("prmMsg001")
  End Sub

  Private Sub OptEnableDHCP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptEnableDHCP.CheckedChanged
    SyncControls()
  End Sub

  ''' <summary>
  ''' Shows or hides the manual-settings panel to match the DHCP option. Both option buttons call it
  ''' on CheckedChanged, so one click runs it twice.
  ''' </summary>
  Private Sub SyncControls()
    Try
      Select Case Me.OptEnableDHCP.Checked
        Case False  'Manual
          ' The collapse state guard makes the second call of a pair do nothing, because the panel
          ' already matches the selected mode.
          If Me.SplMain.Panel2Collapsed Then
            Me.ChkDNSfromDHCP.Enabled = False
            Me.ChkDNSfromDHCP.Checked = False
            ' Restores the saved height. For example, if the form was 600 high when collapsed, it
            ' returns to 600.
            Me.Height = MainLength
            Me.SplMain.Panel2Collapsed = False 'Shows the SplCont panel
            ' Re-validates the edit controls so the Save, Save As and Change buttons match the
            ' manual fields again.
            CheckAllSettings()
          End If
        Case True  'DHCP
          If Not Me.SplMain.Panel2Collapsed Then
            Me.ChkDNSfromDHCP.Enabled = True
            ' DHCP mode forces DNS from DHCP on, and manual mode forces it off and disabled, so
            ' CmdUse_Click always sets static DNS in manual mode.
            Me.ChkDNSfromDHCP.Checked = True
            MainLength = Me.Height
            Panel2Length = Me.SplMain.Panel2.Height
            Me.SplMain.Panel2Collapsed = True 'Hides the SplCont panel
            ' For example, a 600-high form with a 250-high panel shrinks to 350.
            Me.Height = MainLength - Panel2Length
            ' Applying DHCP needs none of the manual fields, so the Change button is enabled
            ' whatever CheckAllSettings last decided.
            Me.CmdChange.Enabled = True
          End If
      End Select
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub OptDisableDHCP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDisableDHCP.CheckedChanged
    SyncControls()
  End Sub

  Private Function DetectProxy() As String()
    Dim proxy() As String = {"", "", ""}
    Dim proxyUri As Uri = New Uri("http://www.abc.com")
    Dim proxyAddress As Uri = Net.WebRequest.GetSystemWebProxy().GetProxy(proxyUri)
    Dim proxyHost As String = proxyAddress.GetComponents(UriComponents.Host, UriFormat.SafeUnescaped)
    Dim proxyPort As String = proxyAddress.GetComponents(UriComponents.Port, UriFormat.SafeUnescaped)
    Dim proxyUserInfo As String = proxyAddress.GetComponents(UriComponents.UserInfo, UriFormat.SafeUnescaped)
    If proxyHost <> "www.abc.com" Then
      proxy(0) = proxyHost
      proxy(1) = proxyPort
      proxy(2) = proxyUserInfo
    End If

    MsgBox(proxyHost & vbCr & proxyUserInfo)
    Return proxy
  End Function

  ''' <summary>
  ''' Rebuilds the profile tree from the XML file, creating the file with one sample profile if it
  ''' is absent. It also raises MaxID to the largest ID found. With Select1st, it selects the first
  ''' profile, which loads it into the editor.
  ''' </summary>
  Private Sub LoadTree(Optional ByVal Select1st As Boolean = False)
    Dim nListNode As XmlNode  'SettingsList
    Dim ipSettings As New IPv4Setting
    Dim ErrMsg As String = ""
    Dim Doc As New XmlDocument
    Dim nDoc As XmlElement
    Dim nRoot As TreeNode
    Dim nChild As TreeNode
    Dim nFs As IO.FileStream
    Dim nSw As IO.StreamWriter


    Try
      Me.TreeView.Nodes.Clear()
      'Check if file exists. If not, create one and add a blank item
      '-------------------------------------------------------------
      If Not IO.File.Exists(IpListFile) Then
        nFs = IO.File.Create(IpListFile)
        If Not IsNothing(nFs) Then
          nFs.Close()
          nSw = New IO.StreamWriter(IpListFile)
          nSw.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
          nSw.WriteLine("<IPv4Settings>")
          nSw.WriteLine("</IPv4Settings>")
          nSw.Close()
          ' Resetting to 0 makes the sample profile's ID "1" through AddSetting's MaxID + 1.
          MaxID = 0
          With ipSettings
            .Name = "Sample"
            .IpAddress = "192.168.0.1"
            .SubnetMask = "255.255.255.0"
            .GatewayAddress = "192.168.0.1"
            .DNS1 = "192.168.0.1"
            .Description = "This is an example."
            If Not AddSetting(ipSettings, ErrMsg) Then
              MsgBox(ErrMsg)
              Exit Sub
            End If
          End With
        Else
          MsgBox(LocMgr.GetString("errMsg005"))
          Exit Sub
        End If
      End If

      'Load XML file to treeview
      '-------------------------
      Doc.Load(IpListFile)
      nDoc = Doc.DocumentElement
      ' The level-0 heading node; every handler that reads a profile exits when this node is
      ' selected.
      nRoot = Me.TreeView.Nodes.Add(LocMgr.GetString("prmMsg021"))
      If nDoc.HasChildNodes Then
        For Each nListNode In nDoc.ChildNodes
          If Not IsNothing(nListNode) Then
            'Build TreeView
            '--------------
            ipSettings.ID = nListNode.Attributes(IpSettingsID).InnerText 'Get current max ID
            ' MaxID is only raised, never reset, in this loop. For IDs 1, 4 and 2, MaxID becomes 4
            ' and the next new profile gets 5.
            If MaxID < Convert.ToInt64(ipSettings.ID) Then
              MaxID = Convert.ToInt64(ipSettings.ID)
            End If
            ipSettings.Name = nListNode.Item(IpSettingsName).InnerText
            ipSettings.Description = If(IsNothing(nListNode.Item(IpSettingsDesc)), "", nListNode.Item(IpSettingsDesc).InnerText)
            ' The node key is the profile ID, so SelectedNode.Name later gives the ID for the
            ' XPath lookups.
            nChild = nRoot.Nodes.Add(ipSettings.ID, ipSettings.Name)
            nChild.ToolTipText = ipSettings.Description
            nChild.ImageIndex = 1
            nChild.SelectedImageIndex = 2
          End If
        Next
        Me.TreeView.ExpandAll()
        If Select1st Then
          ' Setting SelectedNode raises AfterSelect, so UpdateList then copies this profile into
          ' the edit controls.
          Me.TreeView.SelectedNode = nRoot.Nodes(0)
        End If
      End If
      StaLblNotify.Text = LocMgr.GetString("prmMsg022")
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub TreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
    UpdateList()
  End Sub

  ''' <summary>
  ''' Loads the selected profile from the file into a fresh IPv4Setting and pushes it to the edit
  ''' controls.
  ''' </summary>
  Private Sub UpdateList()
    If TreeView.SelectedNode.Level = 0 Then
      Exit Sub
    End If
    Dim ipSettings As New IPv4Setting    'New object
    Dim Doc As New XmlDocument
    Dim nDoc As XmlElement
    Dim nNode As XmlNode
    Try
      With ipSettings
        Doc.Load(IpListFile)
        nDoc = Doc.DocumentElement
        .ID = Me.TreeView.SelectedNode.Name
        nNode = nDoc.SelectSingleNode("IpSetting[@ID='" & .ID & "']")
        If Not IsNothing(nNode) Then
          ' Any missing child element leaves that property at its default in the new IPv4Setting
          ' instead of failing.
          If Not IsNothing(nNode.Item(IpSettingsIpAddr)) Then
            .IpAddress = nNode.Item(IpSettingsIpAddr).InnerText
          End If
          If Not IsNothing(nNode.Item(IpSettingsMask)) Then
            .SubnetMask = nNode.Item(IpSettingsMask).InnerText
          End If
          If Not IsNothing(nNode.Item(IpSettingsGwAddr)) Then
            .GatewayAddress = nNode.Item(IpSettingsGwAddr).InnerText
          End If
          If Not IsNothing(nNode.Item(IpSettingsDNS1)) Then
            .DNS1 = nNode.Item(IpSettingsDNS1).InnerText
          End If
          If Not IsNothing(nNode.Item(IpSettingsDesc)) Then
            .Description = nNode.Item(IpSettingsDesc).InnerText
          End If
          ' Changing the controls raises their IpChanged events, so CheckAllSettings re-validates
          ' the loaded profile.
          AssignAddr(ipSettings)
        Else
          MsgBox(LocMgr.GetString("errMsg006"))
          Exit Sub
        End If
      End With
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Applies the chosen mode to the selected adapter with netsh, setting the address first and then
  ''' the DNS, and finally re-reads the registry to show the result.
  ''' </summary>
  Private Sub CmdUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChange.Click
    'the interface was not selected.
    '-------------------------------
    If CboInterface.Text = "" Then
      StaLblNotify.Text = LocMgr.GetString("prmMsg001")
      Exit Sub
    End If
    StaLblNotify.Text = ""
    'Confirm the change
    '------------------
    If MsgBox(LocMgr.GetString("prmMsg005"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
      Exit Sub
    End If

    Dim cmd, mErrMsg As String
    Dim mIpHolder As New IPv4Setting
    Dim GwMetric As String = "30"
    Dim Source, Register As String
    mErrMsg = ""
    Try
      Application.UseWaitCursor = True
      StaLblNotify.Text = LocMgr.GetString("prmMsg017")
      ' DoEvents lets the status text and wait cursor repaint before the blocking Shell calls
      ' below.
      My.Application.DoEvents()
      ' Disabling the button stops a second apply while netsh is running; each exit path below
      ' decides whether to re-enable it.
      Me.CmdChange.Enabled = False

      'Change setting IP here
      '----------------------
      With mIpHolder
        'IP setting change here.
        '-----------------------------------------------------------------------------
        'netsh interface ip set address name="Local Area Connection" source=static/dhcp 
        'addr= mask= [gateway= [gwmetric= ]]route
        '-----------------------------------------------------------------------------
        If Me.OptEnableDHCP.Checked Then
          Source = "DHCP"
          cmd = "netsh interface ip set address " & _
            " name=""" & CboInterface.Text.Replace("""", "") & """" & _
            " source= " & Source
          ' With Wait set to True, Shell blocks until netsh exits; netsh's exit code is not
          ' checked.
          Shell(cmd, AppWinStyle.Hide, True)
        ElseIf Me.OptDisableDHCP.Checked Then
          ' KeyIsOk and DnsIsOk come from the last CheckAllSettings run. A bad key field aborts
          ' the apply, while a bad DNS only asks for confirmation.
          If KeyIsOk Then
            If Not DnsIsOk Then
              If MsgBox(LocMgr.GetString("errMsg007") & ". " & LocMgr.GetString("prmMsg006"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.CmdChange.Enabled = True
                Application.UseWaitCursor = False
                Exit Sub
              End If
            End If
            .IpAddress = IpAddrCtl.IpAddress
            .SubnetMask = SubMask.IpAddress
            .GatewayAddress = GwAddrCtl.IpAddress
            .DNS1 = DnsAddrCtl.IpAddress
            .Description = RtbDesc.Text
          Else
            Application.UseWaitCursor = False
            Exit Sub
          End If
          Source = "static"
          cmd = "netsh interface ip set address " & _
            " name=""" & CboInterface.Text.Replace("""", "") & """" & _
            " source= " & Source & _
            " addr= " & .IpAddress & _
            " mask= " & .SubnetMask & _
            " gateway= " & .GatewayAddress & _
            " gwmetric= " & GwMetric
          Shell(cmd, AppWinStyle.Hide, True)
        End If

        'change DNS server here.
        'The following situation need to be taken care of:
        '1. Get DNS automatically from DHCP
        '2. Get DNS manually, either single DNS or muti-DNS
        '--------------------------------------------------------------------
        'netsh interface ip set dns [name =] <string> [source =] dhcp|static 
        '[{address =} <ipaddress> [[index =] <integer>]] [[register =] none|primary|both] 
        '--------------------------------------------------------------------
        If Me.ChkDNSfromDHCP.Checked = True Then  'Get from DHCP
          Source = "DHCP"
          cmd = "netsh interface ip set dns " & _
            " name=""" & CboInterface.Text.Replace("""", "") & """" & _
            " source= " & Source
          Shell(cmd, AppWinStyle.Hide, True)
        Else
          ' In DHCP mode with DNS from DHCP unchecked, DNS1 was never filled, so no DNS command
          ' runs at all.
          If .DNS1 <> "" Then
            Source = "Static"
            Register = "Primary"
            cmd = "netsh interface ip set dns " & _
              " name=""" & CboInterface.Text.Replace("""", "") & """" & _
              " source= " & Source & _
              " addr= " & .DNS1 & _
              " register=" & Register
            Shell(cmd, AppWinStyle.Hide, True)
          End If
        End If
        Me.CmdChange.Enabled = True
        ' Refreshes the current-settings display from the registry; its success flag and message
        ' are ignored here.
        ShowInfo(mErrMsg)
        StaLblNotify.Text = LocMgr.GetString("prmMsg007")
        Application.UseWaitCursor = False
      End With
    Catch ex As Exception
      StaLblNotify.Text = ex.Message
      Me.CmdChange.Enabled = True
      Application.UseWaitCursor = False
    End Try

  End Sub

  ''' <summary>
  ''' Copies a profile into the four address controls and the description box; errors from the
  ''' controls are shown in a message box.
  ''' </summary>
  Private Sub AssignAddr(ByRef IPv4Setting As IPv4Setting)
    Try
      With IPv4Setting
        IpAddrCtl.IpAddress = .IpAddress
        GwAddrCtl.IpAddress = .GatewayAddress
        SubMask.IpAddress = .SubnetMask
        DnsAddrCtl.IpAddress = .DNS1
        RtbDesc.Text = .Description    'Get description
      End With
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Overwrites the selected profile's addresses and description in the file with the edit-control
  ''' values, after validation and confirmation. The name and ID are left unchanged.
  ''' </summary>
  Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
    If TreeView.SelectedNode Is Nothing OrElse TreeView.SelectedNode.Level = 0 Then
      Exit Sub
    End If
    If MsgBox(LocMgr.GetString("prmMsg008"), MsgBoxStyle.YesNo, LocMgr.GetString("prmMsg012")) = MsgBoxResult.No Then
      Exit Sub
    End If
    Dim ipSettings As New IPv4Setting    'New object
    Dim nNode As XmlNode
    Dim Doc As XmlDocument
    Dim nDoc As XmlElement
    Try
      'Assign current setting to "ipSettings"
      '--------------------------------------
      With ipSettings
        .ID = Me.TreeView.SelectedNode.Name
        .Name = Me.TreeView.SelectedNode.Text
        If KeyIsOk Then
          If Not DnsIsOk Then
            If MsgBox(LocMgr.GetString("errMsg007") & ". " & LocMgr.GetString("prmMsg006"), _
              MsgBoxStyle.YesNo) = MsgBoxResult.No Then
              Exit Sub
            End If
          End If
          .IpAddress = IpAddrCtl.IpAddress
          .SubnetMask = SubMask.IpAddress
          .GatewayAddress = GwAddrCtl.IpAddress
          .DNS1 = DnsAddrCtl.IpAddress
          .Description = RtbDesc.Text
        Else
          Exit Sub
        End If

        'Get setting node that needs to be updated
        '=========================================
        Doc = New XmlDocument
        Doc.Load(IpListFile)
        nDoc = Doc.DocumentElement
        nNode = nDoc.SelectSingleNode("IpSetting[@ID='" & ipSettings.ID & "']")
        If Not IsNothing(nNode) Then
          ' Each child element must exist. A missing one throws before Doc.Save, so the file stays
          ' unchanged and the error is shown.
          nNode.Item(IpSettingsIpAddr).InnerText = .IpAddress
          nNode.Item(IpSettingsMask).InnerText = .SubnetMask
          nNode.Item(IpSettingsGwAddr).InnerText = .GatewayAddress
          nNode.Item(IpSettingsDNS1).InnerText = .DNS1
          nNode.Item(IpSettingsDesc).InnerText = .Description
          ' The tree is not rebuilt, so the node's tooltip keeps the old description until the
          ' next LoadTree.
          Doc.Save(IpListFile)
          StaLblNotify.Text = LocMgr.GetString("prmMsg009")
        Else
          MsgBox(LocMgr.GetString("errMsg006"))
          Exit Sub
        End If
      End With
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Renames the double-clicked profile in the file and rebuilds the tree.
  ''' </summary>
  Private Sub TreeView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView.DoubleClick
    If TreeView.SelectedNode Is Nothing OrElse TreeView.SelectedNode.Level = 0 Then
      Exit Sub
    End If

    'Variable declaration
    'New object
    Dim ipSettings As New IPv4Setting
    ipSettings.ID = Me.TreeView.SelectedNode.Name
    ipSettings.Name = Me.TreeView.SelectedNode.Text

    Dim nNode As XmlNode
    Dim Doc As XmlDocument
    Dim nDoc As XmlElement

    'Input new name
    Dim NewName As String = InputBox(LocMgr.GetString("prmMsg010"), LocMgr.GetString("prmMsg011"), ipSettings.Name)
    ' InputBox returns "" on Cancel, so Cancel, an empty name and an unchanged name all leave the
    ' file alone.
    If NewName = ipSettings.Name Or NewName = "" Then
      Exit Sub
    End If
    Doc = New XmlDocument
    Doc.Load(IpListFile)
    nDoc = Doc.DocumentElement
    nNode = nDoc.SelectSingleNode("IpSetting[@ID='" & ipSettings.ID & "']")

    If Not IsNothing(nNode) Then
      nNode.Item(IpSettingsName).InnerText = NewName
      Doc.Save(IpListFile)
      ' Rebuilding without Select1st leaves no node selected, while the edit controls keep their
      ' current values.
      Call LoadTree()
      StaLblNotify.Text = LocMgr.GetString("prmMsg013")
    Else
      MsgBox(LocMgr.GetString("errMsg006"))
      Exit Sub
    End If
  End Sub

  Private Sub CmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDel.Click
    Try
      ' With no node selected, this throws, and the Catch shows the error in the status bar.
      If TreeView.SelectedNode.Level = 0 Then
        Exit Sub
      End If
      If MsgBox(LocMgr.GetString("prmMsg018"), MsgBoxStyle.YesNo, LocMgr.GetString("prmMsg014")) = MsgBoxResult.No Then
        Exit Sub
      End If
      Dim Node As XmlNode
      Dim Doc As New XmlDocument
      Dim nDoc As XmlElement
      Dim ID As String = TreeView.SelectedNode.Name
      Doc.Load(IpListFile)
      nDoc = Doc.DocumentElement
      Node = nDoc.SelectSingleNode("IpSetting[@ID='" & ID & "']")
      If Not IsNothing(Node) Then
        ' MaxID is not lowered, so within this run the deleted ID is not handed to the next new
        ' profile.
        nDoc.RemoveChild(Node)
        Doc.Save(IpListFile)
        LoadTree()
        StaLblNotify.Text = LocMgr.GetString("prmMsg019")
      Else
        MsgBox(LocMgr.GetString("errMsg006"))
      End If
    Catch ex As Exception
      StaLblNotify.Text = ex.Message
    End Try
  End Sub

  ''' <summary>
  ''' Saves the edit-control values as a new profile under a name the user types, then reloads the
  ''' tree.
  ''' </summary>
  Private Sub CmdSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveAs.Click
    Dim IpSettings As New IPv4Setting
    Dim ErrMsg As String = ""
    Try
      With IpSettings
        If KeyIsOk Then
          If Not DnsIsOk Then
            If MsgBox(LocMgr.GetString("errMsg007") & ". " & LocMgr.GetString("prmMsg006"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
              Exit Sub
            End If
          End If
          .IpAddress = IpAddrCtl.IpAddress
          .SubnetMask = SubMask.IpAddress
          .GatewayAddress = GwAddrCtl.IpAddress
          .DNS1 = DnsAddrCtl.IpAddress
          .Description = RtbDesc.Text
          ' Profile names need not be unique; only the ID attribute identifies an entry.
          .Name = InputBox(LocMgr.GetString("prmMsg010"), LocMgr.GetString("prmMsg020"))
          If .Name = "" Then
            Exit Sub
          End If
          ' The new ID is MaxID + 1, and LoadTree then reads it back into MaxID. That reload must
          ' happen before the next AddSetting, or two profiles would get the same ID.
          If AddSetting(IpSettings, ErrMsg) Then
            LoadTree()
            StaLblNotify.Text = LocMgr.GetString("prmMsg009")
          Else
            MsgBox(ErrMsg)
          End If
        Else
          Exit Sub
        End If
      End With

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Appends one profile entry to the file and returns False with a message on failure. It does not
  ''' change MaxID, so callers must run LoadTree before adding again.
  ''' </summary>
  Private Function AddSetting(ByVal IpV4Setting As IPv4Setting, ByRef errMsg As String) As Boolean
    Dim nNode, nName, nIpAddr, nMask, nGate, nDNS1, nDesc As XmlNode
    Dim NewId As XmlAttribute
    Dim Doc As XmlDocument
    Dim nDoc As XmlElement
    Try
      Doc = New XmlDocument
      With IpV4Setting
        Doc.Load(IpListFile)
        If Doc.IsReadOnly Then
          errMsg = LocMgr.GetString("errMsg008")
          Return False
        End If

        nDoc = Doc.DocumentElement
        NewId = Doc.CreateAttribute(IpSettingsID)
        nName = Doc.CreateElement(IpSettingsName)
        ' The entry element is named by RootName, which the XPath lookups elsewhere expect.
        nNode = Doc.CreateElement(RootName)
        nIpAddr = Doc.CreateElement(IpSettingsIpAddr)
        nMask = Doc.CreateElement(IpSettingsMask)
        nGate = Doc.CreateElement(IpSettingsGwAddr)
        nDNS1 = Doc.CreateElement(IpSettingsDNS1)
        nDesc = Doc.CreateElement(IpSettingsDesc)

        'Give values
        NewId.InnerText = (MaxID + 1).ToString
        nIpAddr.InnerText = .IpAddress
        nMask.InnerText = .SubnetMask
        nGate.InnerText = .GatewayAddress
        nName.InnerText = .Name
        nDNS1.InnerText = .DNS1
        nDesc.InnerText = .Description

        'Append everthing inside Root node
        nNode.Attributes.Append(NewId)
        ' Child order is Name, IpAddress, SubnetMask, DefaultGateway, DNS1, Description; lookups
        ' are by name, so the order only affects the file's layout.
        nNode.AppendChild(nName)
        nNode.AppendChild(nIpAddr)
        nNode.AppendChild(nMask)
        nNode.AppendChild(nGate)
        nNode.AppendChild(nDNS1)
        nNode.AppendChild(nDesc)
        ' New entries go after the existing ones, so they appear last in the tree.
        nDoc.AppendChild(nNode)
        Doc.Save(IpListFile)
      End With
      Return True
    Catch ex As Exception
      errMsg = ex.Message
      Return False
    End Try
  End Function


#Region "All IP controls interactive functions"
  ''' <summary>
  ''' Validates the four address controls, sets KeyIsOk and DnsIsOk, builds a message for LblNotify,
  ''' and enables the buttons to match. It runs on every address change and when the manual panel is
  ''' shown.
  ''' </summary>
  Private Sub CheckAllSettings()
    Dim NewNetAddr As String
    Dim SubnetAddr As String
    Dim MaskBits As String
    Try
      Dim allLegal As String = ""

      ' Both flags start True on each run and are only cleared by failed checks below.
      KeyIsOk = True
      DnsIsOk = True

      'IP Address check
      If Not IpAddrCtl.IsLegal Then
        ' Messages are joined with vbCr only between entries, so the first one has no leading
        ' break.
        If allLegal.Length > 0 Then
          allLegal = allLegal & vbCr
        End If
        allLegal = allLegal & LocMgr.GetString("errMsg001")
        KeyIsOk = False
      End If

      'Subnet Mask check
      If Not SubMask.IsLegal Then
        If allLegal.Length > 0 Then
          allLegal = allLegal & vbCr
        End If
        allLegal = allLegal & LocMgr.GetString("errMsg003")
        KeyIsOk = False
      End If

      'Gateway address check
      If Not GwAddrCtl.IsLegal Then
        If allLegal.Length > 0 Then
          allLegal = allLegal & vbCr
        End If
        allLegal = allLegal & LocMgr.GetString("errMsg002")
        KeyIsOk = False
      End If

      'DNS address
      If Not DnsAddrCtl.IsLegal Then
        If allLegal.Length > 0 Then
          allLegal = allLegal & vbCr
        End If
        allLegal = allLegal & LocMgr.GetString("errMsg007")
        DnsIsOk = False
      End If

      'IP and Mask
      'Use Mask bits to compare IPs
      Dim Bit As Integer = 0
      ' The subnet check runs only when the IP, gateway and mask are all legal, since it reads
      ' their Bits.
      If IpAddrCtl.IsLegal And GwAddrCtl.IsLegal And SubMask.IsLegal Then
        NewNetAddr = IpAddrCtl.Bits
        SubnetAddr = GwAddrCtl.Bits
        MaskBits = SubMask.Bits
        Bit = 0
        Do Until Bit > 31
          If MaskBits.Substring(Bit, 1) = "1" Then
            If SubnetAddr.Substring(Bit, 1) <> NewNetAddr.Substring(Bit, 1) Then
              If allLegal.Length > 0 Then
                allLegal = allLegal & vbCr
              End If
              allLegal = allLegal & LocMgr.GetString("errMsg004")
              KeyIsOk = False
              ' One mismatch is enough, so the loop stops after adding a single message.
              Exit Do
            End If
          End If
          Bit += 1
        Loop
      End If

      'Change Button here
      '-------------------------------------------------------------------
      If KeyIsOk And DnsIsOk Then
        allLegal = LocMgr.GetString("prmMsg015")
        PbChkAll.Image = My.Resources.pngRight
        CmdSave.Enabled = True
        CmdSaveAs.Enabled = True
        CmdDel.Enabled = True
        CmdChange.Enabled = True
      ElseIf KeyIsOk Then
        PbChkAll.Image = My.Resources.pngCaution
        allLegal = allLegal & vbCr & LocMgr.GetString("prmMsg016")
        CmdSave.Enabled = True
        CmdSaveAs.Enabled = True
        CmdDel.Enabled = True
        CmdChange.Enabled = True
      Else
        PbChkAll.Image = My.Resources.pngWrong
        CmdSave.Enabled = False
        CmdSaveAs.Enabled = False
        ' Delete stays enabled because it does not use the edit-control values.
        CmdDel.Enabled = True
        CmdChange.Enabled = False
      End If
      LblNotify.Text = allLegal
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Each of the four address controls re-validates the whole form whenever its value changes.
  ''' </summary>
  Private Sub GwAddrCtl_IpChanged() Handles GwAddrCtl.IpChanged
    CheckAllSettings()
  End Sub

  Private Sub SubMask_IpChanged() Handles SubMask.IpChanged
    CheckAllSettings()
  End Sub

  Private Sub DnsAddrCtl_IpChanged() Handles DnsAddrCtl.IpChanged
    CheckAllSettings()
  End Sub

  Private Sub IpAddrCtl_IpChanged() Handles IpAddrCtl.IpChanged
    CheckAllSettings()
  End Sub
#End Region

  ''' <summary>
  ''' Stores the chosen language in user settings, unticks the other item, and re-localizes the
  ''' running form.
  ''' </summary>
  Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEng.Click
    My.Settings.Language = "en-US"
    Me.MnuChs.Checked = False
    ChangeLanguage()
  End Sub

  Private Sub 简体中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuChs.Click
    My.Settings.Language = "zh-CN"
    Me.MnuEng.Checked = False
    ChangeLanguage()
  End Sub

  ''' <summary>
  ''' Switches the UI culture and reapplies the localized resources to each control by its resource
  ''' key. It then rebuilds the tree and the current-settings display, whose texts ApplyResources
  ''' does not set.
  ''' </summary>
  Private Sub ChangeLanguage()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
    Dim ErrMsg As String

    ' The culture must change before ApplyResources and LocMgr lookups so that both read the new
    ' language.
    Thread.CurrentThread.CurrentUICulture = New CultureInfo(My.Settings.Language)
    resources.ApplyResources(Label11, "Label11")
    resources.ApplyResources(Label10, "Label10")
    resources.ApplyResources(Label9, "Label9")
    resources.ApplyResources(Label12, "Label12")
    resources.ApplyResources(Label13, "Label13")
    resources.ApplyResources(LblNotify, "LblNotify")
    resources.ApplyResources(CmdDel, "CmdDel")
    resources.ApplyResources(CmdSaveAs, "CmdSaveAs")
    resources.ApplyResources(CmdSave, "CmdSave")
    resources.ApplyResources(LblDNS2, "LblDNS2")
    resources.ApplyResources(Label5, "Label5")
    resources.ApplyResources(LblDNS1, "LblDNS1")
    resources.ApplyResources(Label4, "Label4")
    resources.ApplyResources(LblDHCP, "LblDHCP")
    resources.ApplyResources(Label3, "Label3")
    resources.ApplyResources(Label6, "Label6")
    resources.ApplyResources(Label14, "Label14")
    resources.ApplyResources(Label2, "Label2")
    resources.ApplyResources(Label8, "Label8")
    resources.ApplyResources(CmdShow, "CmdShow")
    resources.ApplyResources(Label1, "Label1")
    resources.ApplyResources(CboInterface, "CboInterface")
    resources.ApplyResources(TxtTemp, "TxtTemp")
    resources.ApplyResources(OptEnableDHCP, "OptEnableDHCP")
    resources.ApplyResources(OptDisableDHCP, "OptDisableDHCP")
    resources.ApplyResources(ChkDNSfromDHCP, "ChkDNSfromDHCP")
    resources.ApplyResources(Label7, "Label7")
    Me.CmdChange.Text = resources.GetString("CmdChange.Text")
    resources.ApplyResources(StaLblNotify, "StaLblNotify")
    resources.ApplyResources(LanaugueToolStripMenuItem, "LanaugueToolStripMenuItem")
    ' The two menu items are stored in the resources under their designer names, not under MnuEng
    ' and MnuChs.
    resources.ApplyResources(MnuEng, "EnglishToolStripMenuItem")
    resources.ApplyResources(MnuChs, "简体中文ToolStripMenuItem")
    resources.ApplyResources(FileToolStripMenuItem1, "FileToolStripMenuItem1")
    resources.ApplyResources(ReloadListToolStripMenuItem, "ReloadListToolStripMenuItem")
    resources.ApplyResources(ToolStripMenuItem2, "ToolStripMenuItem2")
    resources.ApplyResources(ExitToolStripMenuItem, "ExitToolStripMenuItem")
    resources.ApplyResources(HelpToolStripMenuItem1, "HelpToolStripMenuItem1")
    resources.ApplyResources(AboutToolStripMenuItem1, "AboutToolStripMenuItem1")
    resources.ApplyResources(CmdCopy, CmdCopy.Name)

    ' Rebuilding makes the heading node pick up the new language's text and reselects the first
    ' profile.
    Call LoadTree(True)
    'Refresh IP information
    ErrMsg = ""
    ' Re-sets the DHCP/static and DNS labels in the new language; failures are ignored.
    ShowInfo(ErrMsg)
  End Sub

  ''' <summary>
  ''' Highest profile ID seen in this run; AddSetting gives new profiles MaxID + 1.
  ''' </summary>
  Private MaxID As Long   'Item ID increases only. Never decrease.
  ''' <summary>
  ''' Results of the last CheckAllSettings run: KeyIsOk covers the IP, mask, gateway and subnet
  ''' match, and DnsIsOk covers the DNS field alone.
  ''' </summary>
  Private KeyIsOk, DnsIsOk As Boolean
  ''' <summary>
  ''' Message lookups use the current UI culture at call time, so the strings follow language
  ''' switches.
  ''' </summary>
  Private LocMgr As New Resources.ResourceManager("IpChanger.MsgResource", _
      Me.GetType.Assembly)
  Private ChangingSelectedNode As Boolean

  ''' <summary>
  ''' The culture is set before InitializeComponent so the designer's resources load in the saved
  ''' language; any other saved value leaves the system UI culture.
  ''' </summary>
  Public Sub New()
    'Only contain Chinese and English at this point.
    If My.Settings.Language = "en-US" Or My.Settings.Language = "zh-CN" Then
      Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(My.Settings.Language)
    End If

    InitializeComponent()

  End Sub

  Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
    About.Show()
  End Sub

  Private Sub ReloadListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadListToolStripMenuItem.Click
    LoadTree(Select1st:=True)
  End Sub

  Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
    Me.Close()
  End Sub

  Private Sub CmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCopy.Click
    If MsgBox(LocMgr.GetString("CopyConfirm"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
      Exit Sub
    Else
      ' Copies the displayed current settings into the edit controls, whose IpChanged events then
      ' re-validate. DNS is taken from LblDNS1, which holds only the first server.
      Me.IpAddrCtl.IpAddress = Me.CurIpAddr.IpAddress
      Me.GwAddrCtl.IpAddress = Me.CurGwAddr.IpAddress
      Me.SubMask.IpAddress = Me.CurSubMask.IpAddress
      Me.DnsAddrCtl.IpAddress = Me.LblDNS1.Text
    End If
  End Sub

  Private Sub VisitHomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitHomePageToolStripMenuItem.Click
    Dim wb As New WebBrowser
    ' Passing True opens the page in a separate browser window rather than in the unshown control.
    wb.Navigate("http://homepage.example", True)
  End Sub
End Class
