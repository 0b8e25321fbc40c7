<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
    Me.SplCont = New System.Windows.Forms.SplitContainer
    Me.TreeView = New System.Windows.Forms.TreeView
    Me.TL = New System.Windows.Forms.TableLayoutPanel
    Me.CmdCopy = New System.Windows.Forms.Button
    Me.SubMask = New IPv4Ctl.IPv4Ctl
    Me.RtbDesc = New System.Windows.Forms.RichTextBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.IpAddrCtl = New IPv4Ctl.IPv4Ctl
    Me.GwAddrCtl = New IPv4Ctl.IPv4Ctl
    Me.DnsAddrCtl = New IPv4Ctl.IPv4Ctl
    Me.PbChkAll = New System.Windows.Forms.PictureBox
    Me.LblNotify = New System.Windows.Forms.Label
    Me.CmdDel = New System.Windows.Forms.Button
    Me.CmdSaveAs = New System.Windows.Forms.Button
    Me.CmdSave = New System.Windows.Forms.Button
    Me.SplMain = New System.Windows.Forms.SplitContainer
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.LblDNS2 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.LblDNS1 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.CurGwAddr = New IPv4Ctl.IPv4Ctl
    Me.CurSubMask = New IPv4Ctl.IPv4Ctl
    Me.LblDHCP = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.CurIpAddr = New IPv4Ctl.IPv4Ctl
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.CmdShow = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.CboInterface = New System.Windows.Forms.ComboBox
    Me.TxtTemp = New System.Windows.Forms.TextBox
    Me.OptEnableDHCP = New System.Windows.Forms.RadioButton
    Me.OptDisableDHCP = New System.Windows.Forms.RadioButton
    Me.ChkDNSfromDHCP = New System.Windows.Forms.CheckBox
    Me.Label7 = New System.Windows.Forms.Label
    Me.CmdChange = New System.Windows.Forms.Button
    Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ActionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
    Me.StaLblNotify = New System.Windows.Forms.ToolStripStatusLabel
    Me.LanaugueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.MnuEng = New System.Windows.Forms.ToolStripMenuItem
    Me.MnuChs = New System.Windows.Forms.ToolStripMenuItem
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
    Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
    Me.ReloadListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
    Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
    Me.VisitHomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
    Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
    Me.LblDesc = New System.Windows.Forms.Label
    Me.SplCont.Panel1.SuspendLayout()
    Me.SplCont.Panel2.SuspendLayout()
    Me.SplCont.SuspendLayout()
    Me.TL.SuspendLayout()
    CType(Me.PbChkAll, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplMain.Panel1.SuspendLayout()
    Me.SplMain.Panel2.SuspendLayout()
    Me.SplMain.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.MenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'SplCont
    '
    Me.SplCont.AccessibleDescription = Nothing
    Me.SplCont.AccessibleName = Nothing
    resources.ApplyResources(Me.SplCont, "SplCont")
    Me.SplCont.BackgroundImage = Nothing
    Me.SplCont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.SplCont.Font = Nothing
    Me.SplCont.Name = "SplCont"
    '
    'SplCont.Panel1
    '
    Me.SplCont.Panel1.AccessibleDescription = Nothing
    Me.SplCont.Panel1.AccessibleName = Nothing
    resources.ApplyResources(Me.SplCont.Panel1, "SplCont.Panel1")
    Me.SplCont.Panel1.BackgroundImage = Nothing
    Me.SplCont.Panel1.Controls.Add(Me.TreeView)
    Me.SplCont.Panel1.Font = Nothing
    '
    'SplCont.Panel2
    '
    Me.SplCont.Panel2.AccessibleDescription = Nothing
    Me.SplCont.Panel2.AccessibleName = Nothing
    resources.ApplyResources(Me.SplCont.Panel2, "SplCont.Panel2")
    Me.SplCont.Panel2.BackgroundImage = Nothing
    Me.SplCont.Panel2.Controls.Add(Me.TL)
    Me.SplCont.Panel2.Font = Nothing
    '
    'TreeView
    '
    Me.TreeView.AccessibleDescription = Nothing
    Me.TreeView.AccessibleName = Nothing
    resources.ApplyResources(Me.TreeView, "TreeView")
    Me.TreeView.BackgroundImage = Nothing
    Me.TreeView.Font = Nothing
    Me.TreeView.Name = "TreeView"
    Me.TreeView.ShowNodeToolTips = True
    '
    'TL
    '
    Me.TL.AccessibleDescription = Nothing
    Me.TL.AccessibleName = Nothing
    resources.ApplyResources(Me.TL, "TL")
    Me.TL.BackgroundImage = Nothing
    Me.TL.Controls.Add(Me.CmdCopy, 0, 6)
    Me.TL.Controls.Add(Me.SubMask, 1, 1)
    Me.TL.Controls.Add(Me.RtbDesc, 1, 4)
    Me.TL.Controls.Add(Me.Label11, 0, 4)
    Me.TL.Controls.Add(Me.Label10, 0, 3)
    Me.TL.Controls.Add(Me.Label9, 0, 1)
    Me.TL.Controls.Add(Me.Label12, 0, 0)
    Me.TL.Controls.Add(Me.Label13, 0, 2)
    Me.TL.Controls.Add(Me.IpAddrCtl, 1, 0)
    Me.TL.Controls.Add(Me.GwAddrCtl, 1, 2)
    Me.TL.Controls.Add(Me.DnsAddrCtl, 1, 3)
    Me.TL.Controls.Add(Me.PbChkAll, 0, 5)
    Me.TL.Controls.Add(Me.LblNotify, 1, 5)
    Me.TL.Controls.Add(Me.CmdDel, 3, 6)
    Me.TL.Controls.Add(Me.CmdSaveAs, 2, 6)
    Me.TL.Controls.Add(Me.CmdSave, 1, 6)
    Me.TL.Font = Nothing
    Me.TL.Name = "TL"
    '
    'CmdCopy
    '
    Me.CmdCopy.AccessibleDescription = Nothing
    Me.CmdCopy.AccessibleName = Nothing
    resources.ApplyResources(Me.CmdCopy, "CmdCopy")
    Me.CmdCopy.BackgroundImage = Nothing
    Me.CmdCopy.Font = Nothing
    Me.CmdCopy.Name = "CmdCopy"
    Me.CmdCopy.UseVisualStyleBackColor = True
    '
    'SubMask
    '
    Me.SubMask.AccessibleDescription = Nothing
    Me.SubMask.AccessibleName = Nothing
    resources.ApplyResources(Me.SubMask, "SubMask")
    Me.SubMask.BackgroundImage = Nothing
    Me.TL.SetColumnSpan(Me.SubMask, 3)
    Me.SubMask.Font = Nothing
    Me.SubMask.IpAddress = ""
    Me.SubMask.IsSubnetMask = True
    Me.SubMask.Name = "SubMask"
    Me.SubMask.NumofMaskBits = 0
    '
    'RtbDesc
    '
    Me.RtbDesc.AccessibleDescription = Nothing
    Me.RtbDesc.AccessibleName = Nothing
    resources.ApplyResources(Me.RtbDesc, "RtbDesc")
    Me.RtbDesc.BackgroundImage = Nothing
    Me.TL.SetColumnSpan(Me.RtbDesc, 3)
    Me.RtbDesc.Font = Nothing
    Me.RtbDesc.Name = "RtbDesc"
    '
    'Label11
    '
    Me.Label11.AccessibleDescription = Nothing
    Me.Label11.AccessibleName = Nothing
    resources.ApplyResources(Me.Label11, "Label11")
    Me.Label11.Name = "Label11"
    '
    'Label10
    '
    Me.Label10.AccessibleDescription = Nothing
    Me.Label10.AccessibleName = Nothing
    resources.ApplyResources(Me.Label10, "Label10")
    Me.Label10.Name = "Label10"
    '
    'Label9
    '
    Me.Label9.AccessibleDescription = Nothing
    Me.Label9.AccessibleName = Nothing
    resources.ApplyResources(Me.Label9, "Label9")
    Me.Label9.Name = "Label9"
    '
    'Label12
    '
    Me.Label12.AccessibleDescription = Nothing
    Me.Label12.AccessibleName = Nothing
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.Name = "Label12"
    '
    'Label13
    '
    Me.Label13.AccessibleDescription = Nothing
    Me.Label13.AccessibleName = Nothing
    resources.ApplyResources(Me.Label13, "Label13")
    Me.Label13.Name = "Label13"
    '
    'IpAddrCtl
    '
    Me.IpAddrCtl.AccessibleDescription = Nothing
    Me.IpAddrCtl.AccessibleName = Nothing
    resources.ApplyResources(Me.IpAddrCtl, "IpAddrCtl")
    Me.IpAddrCtl.BackgroundImage = Nothing
    Me.TL.SetColumnSpan(Me.IpAddrCtl, 3)
    Me.IpAddrCtl.Font = Nothing
    Me.IpAddrCtl.IpAddress = ""
    Me.IpAddrCtl.IsSubnetMask = False
    Me.IpAddrCtl.Name = "IpAddrCtl"
    Me.IpAddrCtl.NumofMaskBits = 0
    '
    'GwAddrCtl
    '
    Me.GwAddrCtl.AccessibleDescription = Nothing
    Me.GwAddrCtl.AccessibleName = Nothing
    resources.ApplyResources(Me.GwAddrCtl, "GwAddrCtl")
    Me.GwAddrCtl.BackgroundImage = Nothing
    Me.TL.SetColumnSpan(Me.GwAddrCtl, 3)
    Me.GwAddrCtl.Font = Nothing
    Me.GwAddrCtl.IpAddress = ""
    Me.GwAddrCtl.IsSubnetMask = False
    Me.GwAddrCtl.Name = "GwAddrCtl"
    Me.GwAddrCtl.NumofMaskBits = 0
    '
    'DnsAddrCtl
    '
    Me.DnsAddrCtl.AccessibleDescription = Nothing
    Me.DnsAddrCtl.AccessibleName = Nothing
    resources.ApplyResources(Me.DnsAddrCtl, "DnsAddrCtl")
    Me.DnsAddrCtl.BackgroundImage = Nothing
    Me.TL.SetColumnSpan(Me.DnsAddrCtl, 3)
    Me.DnsAddrCtl.Font = Nothing
    Me.DnsAddrCtl.IpAddress = ""
    Me.DnsAddrCtl.IsSubnetMask = False
    Me.DnsAddrCtl.Name = "DnsAddrCtl"
    Me.DnsAddrCtl.NumofMaskBits = 0
    '
    'PbChkAll
    '
    Me.PbChkAll.AccessibleDescription = Nothing
    Me.PbChkAll.AccessibleName = Nothing
    resources.ApplyResources(Me.PbChkAll, "PbChkAll")
    Me.PbChkAll.BackgroundImage = Nothing
    Me.PbChkAll.Font = Nothing
    Me.PbChkAll.ImageLocation = Nothing
    Me.PbChkAll.Name = "PbChkAll"
    Me.PbChkAll.TabStop = False
    '
    'LblNotify
    '
    Me.LblNotify.AccessibleDescription = Nothing
    Me.LblNotify.AccessibleName = Nothing
    resources.ApplyResources(Me.LblNotify, "LblNotify")
    Me.TL.SetColumnSpan(Me.LblNotify, 3)
    Me.LblNotify.Name = "LblNotify"
    '
    'CmdDel
    '
    Me.CmdDel.AccessibleDescription = Nothing
    Me.CmdDel.AccessibleName = Nothing
    resources.ApplyResources(Me.CmdDel, "CmdDel")
    Me.CmdDel.BackgroundImage = Nothing
    Me.CmdDel.Font = Nothing
    Me.CmdDel.Name = "CmdDel"
    Me.CmdDel.UseVisualStyleBackColor = True
    '
    'CmdSaveAs
    '
    Me.CmdSaveAs.AccessibleDescription = Nothing
    Me.CmdSaveAs.AccessibleName = Nothing
    resources.ApplyResources(Me.CmdSaveAs, "CmdSaveAs")
    Me.CmdSaveAs.BackgroundImage = Nothing
    Me.CmdSaveAs.Font = Nothing
    Me.CmdSaveAs.Name = "CmdSaveAs"
    Me.CmdSaveAs.UseVisualStyleBackColor = True
    '
    'CmdSave
    '
    Me.CmdSave.AccessibleDescription = Nothing
    Me.CmdSave.AccessibleName = Nothing
    resources.ApplyResources(Me.CmdSave, "CmdSave")
    Me.CmdSave.BackgroundImage = Nothing
    Me.CmdSave.Font = Nothing
    Me.CmdSave.Name = "CmdSave"
    Me.CmdSave.UseVisualStyleBackColor = True
    '
    'SplMain
    '
    Me.SplMain.AccessibleDescription = Nothing
    Me.SplMain.AccessibleName = Nothing
    resources.ApplyResources(Me.SplMain, "SplMain")
    Me.SplMain.BackgroundImage = Nothing
    Me.SplMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.SplMain.Font = Nothing
    Me.SplMain.Name = "SplMain"
    '
    'SplMain.Panel1
    '
    Me.SplMain.Panel1.AccessibleDescription = Nothing
    Me.SplMain.Panel1.AccessibleName = Nothing
    resources.ApplyResources(Me.SplMain.Panel1, "SplMain.Panel1")
    Me.SplMain.Panel1.BackgroundImage = Nothing
    Me.SplMain.Panel1.Controls.Add(Me.TableLayoutPanel1)
    Me.SplMain.Panel1.Font = Nothing
    '
    'SplMain.Panel2
    '
    Me.SplMain.Panel2.AccessibleDescription = Nothing
    Me.SplMain.Panel2.AccessibleName = Nothing
    resources.ApplyResources(Me.SplMain.Panel2, "SplMain.Panel2")
    Me.SplMain.Panel2.BackgroundImage = Nothing
    Me.SplMain.Panel2.Controls.Add(Me.Label8)
    Me.SplMain.Panel2.Controls.Add(Me.SplCont)
    Me.SplMain.Panel2.Font = Nothing
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.AccessibleDescription = Nothing
    Me.TableLayoutPanel1.AccessibleName = Nothing
    resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
    Me.TableLayoutPanel1.BackgroundImage = Nothing
    Me.TableLayoutPanel1.Controls.Add(Me.LblDNS2, 1, 3)
    Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 3)
    Me.TableLayoutPanel1.Controls.Add(Me.LblDNS1, 1, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.Label4, 2, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.CurGwAddr, 3, 3)
    Me.TableLayoutPanel1.Controls.Add(Me.CurSubMask, 3, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.LblDHCP, 1, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.CurIpAddr, 3, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
    Me.TableLayoutPanel1.Font = Nothing
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    '
    'LblDNS2
    '
    Me.LblDNS2.AccessibleDescription = Nothing
    Me.LblDNS2.AccessibleName = Nothing
    resources.ApplyResources(Me.LblDNS2, "LblDNS2")
    Me.LblDNS2.Name = "LblDNS2"
    '
    'Label5
    '
    Me.Label5.AccessibleDescription = Nothing
    Me.Label5.AccessibleName = Nothing
    resources.ApplyResources(Me.Label5, "Label5")
    Me.Label5.Name = "Label5"
    '
    'LblDNS1
    '
    Me.LblDNS1.AccessibleDescription = Nothing
    Me.LblDNS1.AccessibleName = Nothing
    resources.ApplyResources(Me.LblDNS1, "LblDNS1")
    Me.LblDNS1.Name = "LblDNS1"
    '
    'Label4
    '
    Me.Label4.AccessibleDescription = Nothing
    Me.Label4.AccessibleName = Nothing
    resources.ApplyResources(Me.Label4, "Label4")
    Me.Label4.Name = "Label4"
    '
    'CurGwAddr
    '
    Me.CurGwAddr.AccessibleDescription = Nothing
    Me.CurGwAddr.AccessibleName = Nothing
    resources.ApplyResources(Me.CurGwAddr, "CurGwAddr")
    Me.CurGwAddr.BackgroundImage = Nothing
    Me.CurGwAddr.Font = Nothing
    Me.CurGwAddr.IpAddress = ""
    Me.CurGwAddr.IsSubnetMask = False
    Me.CurGwAddr.Name = "CurGwAddr"
    Me.CurGwAddr.NumofMaskBits = 0
    '
    'CurSubMask
    '
    Me.CurSubMask.AccessibleDescription = Nothing
    Me.CurSubMask.AccessibleName = Nothing
    resources.ApplyResources(Me.CurSubMask, "CurSubMask")
    Me.CurSubMask.BackgroundImage = Nothing
    Me.CurSubMask.Font = Nothing
    Me.CurSubMask.IpAddress = ""
    Me.CurSubMask.IsSubnetMask = True
    Me.CurSubMask.Name = "CurSubMask"
    Me.CurSubMask.NumofMaskBits = 0
    '
    'LblDHCP
    '
    Me.LblDHCP.AccessibleDescription = Nothing
    Me.LblDHCP.AccessibleName = Nothing
    resources.ApplyResources(Me.LblDHCP, "LblDHCP")
    Me.LblDHCP.Name = "LblDHCP"
    '
    'Label3
    '
    Me.Label3.AccessibleDescription = Nothing
    Me.Label3.AccessibleName = Nothing
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.Name = "Label3"
    '
    'Label6
    '
    Me.Label6.AccessibleDescription = Nothing
    Me.Label6.AccessibleName = Nothing
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.Name = "Label6"
    '
    'CurIpAddr
    '
    Me.CurIpAddr.AccessibleDescription = Nothing
    Me.CurIpAddr.AccessibleName = Nothing
    resources.ApplyResources(Me.CurIpAddr, "CurIpAddr")
    Me.CurIpAddr.BackgroundImage = Nothing
    Me.CurIpAddr.Font = Nothing
    Me.CurIpAddr.IpAddress = ""
    Me.CurIpAddr.IsSubnetMask = False
    Me.CurIpAddr.Name = "CurIpAddr"
    Me.CurIpAddr.NumofMaskBits = 0
    '
    'Label14
    '
    Me.Label14.AccessibleDescription = Nothing
    Me.Label14.AccessibleName = Nothing
    resources.ApplyResources(Me.Label14, "Label14")
    Me.TableLayoutPanel1.SetColumnSpan(Me.Label14, 4)
    Me.Label14.Name = "Label14"
    '
    'Label2
    '
    Me.Label2.AccessibleDescription = Nothing
    Me.Label2.AccessibleName = Nothing
    resources.ApplyResources(Me.Label2, "Label2")
    Me.Label2.Name = "Label2"
    '
    'Label8
    '
    Me.Label8.AccessibleDescription = Nothing
    Me.Label8.AccessibleName = Nothing
    resources.ApplyResources(Me.Label8, "Label8")
    Me.Label8.Name = "Label8"
    '
    'CmdShow
    '
    Me.CmdShow.AccessibleDescription = Nothing
    Me.CmdShow.AccessibleName = Nothing
    resources.ApplyResources(Me.CmdShow, "CmdShow")
    Me.CmdShow.BackColor = System.Drawing.SystemColors.Control
    Me.CmdShow.BackgroundImage = Nothing
    Me.CmdShow.Font = Nothing
    Me.CmdShow.Name = "CmdShow"
    Me.CmdShow.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.AccessibleDescription = Nothing
    Me.Label1.AccessibleName = Nothing
    resources.ApplyResources(Me.Label1, "Label1")
    Me.Label1.Name = "Label1"
    '
    'CboInterface
    '
    Me.CboInterface.AccessibleDescription = Nothing
    Me.CboInterface.AccessibleName = Nothing
    resources.ApplyResources(Me.CboInterface, "CboInterface")
    Me.CboInterface.BackgroundImage = Nothing
    Me.CboInterface.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CboInterface.Font = Nothing
    Me.CboInterface.FormattingEnabled = True
    Me.CboInterface.Name = "CboInterface"
    '
    'TxtTemp
    '
    Me.TxtTemp.AccessibleDescription = Nothing
    Me.TxtTemp.AccessibleName = Nothing
    resources.ApplyResources(Me.TxtTemp, "TxtTemp")
    Me.TxtTemp.BackgroundImage = Nothing
    Me.TxtTemp.Font = Nothing
    Me.TxtTemp.Name = "TxtTemp"
    '
    'OptEnableDHCP
    '
    Me.OptEnableDHCP.AccessibleDescription = Nothing
    Me.OptEnableDHCP.AccessibleName = Nothing
    resources.ApplyResources(Me.OptEnableDHCP, "OptEnableDHCP")
    Me.OptEnableDHCP.BackgroundImage = Nothing
    Me.OptEnableDHCP.Name = "OptEnableDHCP"
    Me.OptEnableDHCP.UseVisualStyleBackColor = True
    '
    'OptDisableDHCP
    '
    Me.OptDisableDHCP.AccessibleDescription = Nothing
    Me.OptDisableDHCP.AccessibleName = Nothing
    resources.ApplyResources(Me.OptDisableDHCP, "OptDisableDHCP")
    Me.OptDisableDHCP.BackgroundImage = Nothing
    Me.OptDisableDHCP.Checked = True
    Me.OptDisableDHCP.Name = "OptDisableDHCP"
    Me.OptDisableDHCP.TabStop = True
    Me.OptDisableDHCP.UseVisualStyleBackColor = True
    '
    'ChkDNSfromDHCP
    '
    Me.ChkDNSfromDHCP.AccessibleDescription = Nothing
    Me.ChkDNSfromDHCP.AccessibleName = Nothing
    resources.ApplyResources(Me.ChkDNSfromDHCP, "ChkDNSfromDHCP")
    Me.ChkDNSfromDHCP.BackgroundImage = Nothing
    Me.ChkDNSfromDHCP.Font = Nothing
    Me.ChkDNSfromDHCP.Name = "ChkDNSfromDHCP"
    Me.ChkDNSfromDHCP.UseVisualStyleBackColor = True
    '
    'Label7
    '
    Me.Label7.AccessibleDescription = Nothing
    Me.Label7.AccessibleName = Nothing
    resources.ApplyResources(Me.Label7, "Label7")
    Me.Label7.Name = "Label7"
    '
    'CmdChange
    '
    Me.CmdChange.AccessibleDescription = Nothing
    Me.CmdChange.AccessibleName = Nothing
    resources.ApplyResources(Me.CmdChange, "CmdChange")
    Me.CmdChange.BackgroundImage = Nothing
    Me.CmdChange.Font = Nothing
    Me.CmdChange.Name = "CmdChange"
    Me.CmdChange.UseVisualStyleBackColor = True
    '
    'FileToolStripMenuItem
    '
    Me.FileToolStripMenuItem.AccessibleDescription = Nothing
    Me.FileToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
    Me.FileToolStripMenuItem.BackgroundImage = Nothing
    Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
    Me.FileToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'ActionToolStripMenuItem
    '
    Me.ActionToolStripMenuItem.AccessibleDescription = Nothing
    Me.ActionToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.ActionToolStripMenuItem, "ActionToolStripMenuItem")
    Me.ActionToolStripMenuItem.BackgroundImage = Nothing
    Me.ActionToolStripMenuItem.Name = "ActionToolStripMenuItem"
    Me.ActionToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'HelpToolStripMenuItem
    '
    Me.HelpToolStripMenuItem.AccessibleDescription = Nothing
    Me.HelpToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
    Me.HelpToolStripMenuItem.BackgroundImage = Nothing
    Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
    Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
    Me.HelpToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'AboutToolStripMenuItem
    '
    Me.AboutToolStripMenuItem.AccessibleDescription = Nothing
    Me.AboutToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
    Me.AboutToolStripMenuItem.BackgroundImage = Nothing
    Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
    Me.AboutToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'StatusStrip1
    '
    Me.StatusStrip1.AccessibleDescription = Nothing
    Me.StatusStrip1.AccessibleName = Nothing
    resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
    Me.StatusStrip1.BackgroundImage = Nothing
    Me.StatusStrip1.Font = Nothing
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StaLblNotify})
    Me.StatusStrip1.Name = "StatusStrip1"
    '
    'StaLblNotify
    '
    Me.StaLblNotify.AccessibleDescription = Nothing
    Me.StaLblNotify.AccessibleName = Nothing
    resources.ApplyResources(Me.StaLblNotify, "StaLblNotify")
    Me.StaLblNotify.BackgroundImage = Nothing
    Me.StaLblNotify.Name = "StaLblNotify"
    '
    'LanaugueToolStripMenuItem
    '
    Me.LanaugueToolStripMenuItem.AccessibleDescription = Nothing
    Me.LanaugueToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.LanaugueToolStripMenuItem, "LanaugueToolStripMenuItem")
    Me.LanaugueToolStripMenuItem.BackgroundImage = Nothing
    Me.LanaugueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuEng, Me.MnuChs})
    Me.LanaugueToolStripMenuItem.Name = "LanaugueToolStripMenuItem"
    Me.LanaugueToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'MnuEng
    '
    Me.MnuEng.AccessibleDescription = Nothing
    Me.MnuEng.AccessibleName = Nothing
    resources.ApplyResources(Me.MnuEng, "MnuEng")
    Me.MnuEng.BackgroundImage = Nothing
    Me.MnuEng.CheckOnClick = True
    Me.MnuEng.Name = "MnuEng"
    Me.MnuEng.ShortcutKeyDisplayString = Nothing
    '
    'MnuChs
    '
    Me.MnuChs.AccessibleDescription = Nothing
    Me.MnuChs.AccessibleName = Nothing
    resources.ApplyResources(Me.MnuChs, "MnuChs")
    Me.MnuChs.BackgroundImage = Nothing
    Me.MnuChs.CheckOnClick = True
    Me.MnuChs.Name = "MnuChs"
    Me.MnuChs.ShortcutKeyDisplayString = Nothing
    '
    'MenuStrip1
    '
    Me.MenuStrip1.AccessibleDescription = Nothing
    Me.MenuStrip1.AccessibleName = Nothing
    resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
    Me.MenuStrip1.BackgroundImage = Nothing
    Me.MenuStrip1.Font = Nothing
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.HelpToolStripMenuItem1, Me.LanaugueToolStripMenuItem})
    Me.MenuStrip1.Name = "MenuStrip1"
    '
    'FileToolStripMenuItem1
    '
    Me.FileToolStripMenuItem1.AccessibleDescription = Nothing
    Me.FileToolStripMenuItem1.AccessibleName = Nothing
    resources.ApplyResources(Me.FileToolStripMenuItem1, "FileToolStripMenuItem1")
    Me.FileToolStripMenuItem1.BackgroundImage = Nothing
    Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReloadListToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
    Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
    Me.FileToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
    '
    'ReloadListToolStripMenuItem
    '
    Me.ReloadListToolStripMenuItem.AccessibleDescription = Nothing
    Me.ReloadListToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.ReloadListToolStripMenuItem, "ReloadListToolStripMenuItem")
    Me.ReloadListToolStripMenuItem.BackgroundImage = Nothing
    Me.ReloadListToolStripMenuItem.Name = "ReloadListToolStripMenuItem"
    Me.ReloadListToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'ToolStripMenuItem2
    '
    Me.ToolStripMenuItem2.AccessibleDescription = Nothing
    Me.ToolStripMenuItem2.AccessibleName = Nothing
    resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
    Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
    '
    'ExitToolStripMenuItem
    '
    Me.ExitToolStripMenuItem.AccessibleDescription = Nothing
    Me.ExitToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
    Me.ExitToolStripMenuItem.BackgroundImage = Nothing
    Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
    Me.ExitToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'HelpToolStripMenuItem1
    '
    Me.HelpToolStripMenuItem1.AccessibleDescription = Nothing
    Me.HelpToolStripMenuItem1.AccessibleName = Nothing
    resources.ApplyResources(Me.HelpToolStripMenuItem1, "HelpToolStripMenuItem1")
    Me.HelpToolStripMenuItem1.BackgroundImage = Nothing
    Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisitHomePageToolStripMenuItem, Me.ToolStripMenuItem1, Me.AboutToolStripMenuItem1})
    Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
    Me.HelpToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
    '
    'VisitHomePageToolStripMenuItem
    '
    Me.VisitHomePageToolStripMenuItem.AccessibleDescription = Nothing
    Me.VisitHomePageToolStripMenuItem.AccessibleName = Nothing
    resources.ApplyResources(Me.VisitHomePageToolStripMenuItem, "VisitHomePageToolStripMenuItem")
    Me.VisitHomePageToolStripMenuItem.BackgroundImage = Nothing
    Me.VisitHomePageToolStripMenuItem.Name = "VisitHomePageToolStripMenuItem"
    Me.VisitHomePageToolStripMenuItem.ShortcutKeyDisplayString = Nothing
    '
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.AccessibleDescription = Nothing
    Me.ToolStripMenuItem1.AccessibleName = Nothing
    resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    '
    'AboutToolStripMenuItem1
    '
    Me.AboutToolStripMenuItem1.AccessibleDescription = Nothing
    Me.AboutToolStripMenuItem1.AccessibleName = Nothing
    resources.ApplyResources(Me.AboutToolStripMenuItem1, "AboutToolStripMenuItem1")
    Me.AboutToolStripMenuItem1.BackgroundImage = Nothing
    Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
    Me.AboutToolStripMenuItem1.ShortcutKeyDisplayString = Nothing
    '
    'LblDesc
    '
    Me.LblDesc.AccessibleDescription = Nothing
    Me.LblDesc.AccessibleName = Nothing
    resources.ApplyResources(Me.LblDesc, "LblDesc")
    Me.LblDesc.Cursor = System.Windows.Forms.Cursors.Default
    Me.LblDesc.ForeColor = System.Drawing.Color.Black
    Me.LblDesc.Name = "LblDesc"
    '
    'Main
    '
    Me.AccessibleDescription = Nothing
    Me.AccessibleName = Nothing
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = Nothing
    Me.Controls.Add(Me.LblDesc)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.SplMain)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.ChkDNSfromDHCP)
    Me.Controls.Add(Me.OptDisableDHCP)
    Me.Controls.Add(Me.OptEnableDHCP)
    Me.Controls.Add(Me.TxtTemp)
    Me.Controls.Add(Me.CboInterface)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.CmdShow)
    Me.Controls.Add(Me.CmdChange)
    Me.Font = Nothing
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MainMenuStrip = Me.MenuStrip1
    Me.MaximizeBox = False
    Me.Name = "Main"
    Me.SplCont.Panel1.ResumeLayout(False)
    Me.SplCont.Panel2.ResumeLayout(False)
    Me.SplCont.ResumeLayout(False)
    Me.TL.ResumeLayout(False)
    Me.TL.PerformLayout()
    CType(Me.PbChkAll, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplMain.Panel1.ResumeLayout(False)
    Me.SplMain.Panel2.ResumeLayout(False)
    Me.SplMain.Panel2.PerformLayout()
    Me.SplMain.ResumeLayout(False)
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutPanel1.PerformLayout()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents CmdShow As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents CboInterface As System.Windows.Forms.ComboBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents LblDNS1 As System.Windows.Forms.Label
  Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
  Friend WithEvents LblDHCP As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents OptEnableDHCP As System.Windows.Forms.RadioButton
  Friend WithEvents OptDisableDHCP As System.Windows.Forms.RadioButton
  Friend WithEvents ChkDNSfromDHCP As System.Windows.Forms.CheckBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents SplCont As System.Windows.Forms.SplitContainer
  Friend WithEvents TreeView As System.Windows.Forms.TreeView
  Friend WithEvents TL As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents SubMask As IPv4Ctl.IPv4Ctl
  Friend WithEvents RtbDesc As System.Windows.Forms.RichTextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents IpAddrCtl As IPv4Ctl.IPv4Ctl
  Friend WithEvents GwAddrCtl As IPv4Ctl.IPv4Ctl
  Friend WithEvents DnsAddrCtl As IPv4Ctl.IPv4Ctl
  Friend WithEvents LblNotify As System.Windows.Forms.Label
  Friend WithEvents PbChkAll As System.Windows.Forms.PictureBox
  Friend WithEvents SplMain As System.Windows.Forms.SplitContainer
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents CurIpAddr As IPv4Ctl.IPv4Ctl
  Friend WithEvents CurSubMask As IPv4Ctl.IPv4Ctl
  Friend WithEvents CurGwAddr As IPv4Ctl.IPv4Ctl
  Friend WithEvents LblDNS2 As System.Windows.Forms.Label
  Friend WithEvents CmdSave As System.Windows.Forms.Button
  Friend WithEvents CmdSaveAs As System.Windows.Forms.Button
  Friend WithEvents CmdDel As System.Windows.Forms.Button
  Friend WithEvents CmdChange As System.Windows.Forms.Button
  Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ActionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents StaLblNotify As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents LanaugueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents MnuEng As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents MnuChs As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ReloadListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents LblDesc As System.Windows.Forms.Label
  Friend WithEvents CmdCopy As System.Windows.Forms.Button
    Friend WithEvents VisitHomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator

End Class
