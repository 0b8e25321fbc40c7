''' <summary>
''' The start, the DHCP/manual option, the language and the menus.
''' </summary>
Public Class FormTests

  ''' <summary>
  ''' Runs the whole program through MyApplication instead of creating Main directly, so the splash
  ''' screen and the normal start are exercised too; Main is closed from a timer once it is visible,
  ''' so that App.Run can return.
  ''' </summary>
  <Fact>
  Sub StartShowsSplashThenMainWithAdaptersAndSample()
    Dim App As New IpChanger.My.MyApplication
    ' Seen is a ConcurrentBag because the thread-pool timer adds to it while the UI thread runs;
    ' Adapters and Profile are set on the UI thread and read only after Ui.Run has joined it.
    Dim Adapters As String = "", Profile As String = "", Seen As New Collections.Concurrent.ConcurrentBag(Of String)
    ' The splash screen runs on a thread of its own, so the open forms are watched from another.
    Dim Spy As New Threading.Timer(Sub()
                                     Try
                                       ' ToArray reads OpenForms in one pass, which throws
                                       ' InvalidOperationException if a form opens or closes
                                       ' meanwhile; the catch below then waits for the next 20 ms
                                       ' tick.
                                       Array.ForEach(Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name).ToArray, AddressOf Seen.Add)
                                     Catch ex As InvalidOperationException
                                       ' The list changed while it was read; the next tick reads it again.
                                     End Try
                                   End Sub, Nothing, 0, 20)
    Ui.Run(Sub()
             ' A Windows Forms timer ticks on the UI thread that owns Main, unlike Spy; it polls
             ' because App.Run does not return until the program ends.
             Dim Watch As New Timer With {.Interval = 100}
             AddHandler Watch.Tick, Sub()
                                      Dim m As Main = Application.OpenForms.OfType(Of Main).FirstOrDefault
                                      If m IsNot Nothing AndAlso m.Visible Then
                                        ' Stopping first keeps a later tick from reading or
                                        ' closing Main a second time.
                                        Watch.Stop()
                                        Adapters = String.Join(" ", m.CboInterface.Items.Cast(Of String))
                                        Profile = m.TreeView.Nodes(0).Nodes(0).Text
                                        ' Closing Main is what lets App.Run, and so Ui.Run,
                                        ' return.
                                        m.Close()
                                      End If
                                    End Sub
             Watch.Start()
             App.Run(New String() {})
           End Sub)
    ' Spy is disposed before asserting so that no tick adds to Seen during the checks.
    Spy.Dispose()
    ' Seen holds every form name seen at any tick, so the splash screen only has to have been open
    ' at one of them.
    Assert.Contains("SplashScreen", Seen)
    ' Assert.Contains on strings checks for a substring of the space-joined names; First throws,
    ' and the test fails, on a machine with no Ethernet adapter.
    Assert.Contains(Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.First(Function(n) n.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Ethernet).Name, Adapters)
    ' Ui.Run starts in an empty folder, so the only profile is the one the program creates on
    ' first start.
    Assert.Equal("Sample", Profile)
  End Sub

  <Fact>
  Sub ManualOptionShowsTheEditorAndDhcpHidesIt()
    Ui.WithMain(Sub(f)
                  ' The height is taken while DHCP is chosen, as Main opens, so the later Equal
                  ' proves that choosing DHCP again restores it exactly.
                  Dim Collapsed As Integer = f.Height
                  Assert.True(f.SplMain.Panel2Collapsed)
                  f.OptDisableDHCP.Checked = True
                  Assert.False(f.SplMain.Panel2Collapsed)
                  Assert.True(f.Height > Collapsed)
                  ' Under manual addressing DNS from DHCP is both disabled and unchecked; choosing
                  ' DHCP checks it again.
                  Assert.False(f.ChkDNSfromDHCP.Enabled)
                  Assert.False(f.ChkDNSfromDHCP.Checked)
                  f.OptEnableDHCP.Checked = True
                  Assert.True(f.SplMain.Panel2Collapsed)
                  Assert.Equal(Collapsed, f.Height)
                  Assert.True(f.ChkDNSfromDHCP.Checked)
                End Sub)
  End Sub

  <Fact>
  Sub LanguageMenuSwitchesTextsAndIsStored()
    Ui.WithMain(Sub(f)
                  f.MnuChs.PerformClick()
                  ' The choice is stored in the settings as soon as the item is clicked.
                  Assert.Equal("zh-CN", IpChanger.My.MySettings.Default.Language)
                  Assert.Equal("显示(&S)", f.CmdShow.Text)
                  Assert.Equal("应用(&A)", f.CmdChange.Text)
                  Assert.Equal("文件(&F)", f.FileToolStripMenuItem1.Text)
                  ' Texts that are set while running, the tree root and the status line, change
                  ' too, not only the designer texts.
                  Assert.Equal("地址配置", f.TreeView.Nodes(0).Text)
                  Assert.Equal("配置列表已载入。", f.StaLblNotify.Text)
                  ' The two language items act as a pair: checking one unchecks the other.
                  Assert.False(f.MnuEng.Checked)
                  f.MnuEng.PerformClick()
                  Assert.Equal("en-US", IpChanger.My.MySettings.Default.Language)
                  Assert.Equal("&Show", f.CmdShow.Text)
                  Assert.Equal("Profiles", f.TreeView.Nodes(0).Text)
                  Assert.Equal("The profile list has been loaded.", f.StaLblNotify.Text)
                End Sub)
  End Sub

  <Fact>
  Sub SavedLanguageOpensMainInIt()
    Ui.Run(Sub()
             ' The setting is written before Main is constructed, because Main reads it as it
             ' opens; Ui.Run resets it to "" for every other test.
             IpChanger.My.MySettings.Default.Language = "zh-CN"
             Using f As New Main
               f.Show()
               Assert.Equal("网卡：", f.Label1.Text)
               Assert.True(f.MnuChs.Checked)
             End Using
           End Sub)
  End Sub

  <Fact>
  Sub HelpAboutOpensTheAboutWindow()
    Ui.WithMain(Sub(f)
                  f.AboutToolStripMenuItem1.PerformClick()
                  Dim a As About = Application.OpenForms.OfType(Of About).Single
                  Assert.True(a.Visible)
                  ' About_Load passes Major and Minor into String.Format over the label's own
                  ' text; the program's version must give "Version 1.00".
                  Assert.Equal("Version 1.00", a.Version.Text)
                  a.CmdOK.PerformClick()
                  ' CmdOK closes the form, so no About stays open.
                  Assert.Empty(Application.OpenForms.OfType(Of About))
                End Sub)
  End Sub

  <Fact>
  Sub VisitHomePageOpensNoWindowHere()
    Ui.WithMain(Sub(f)
                  f.VisitHomePageToolStripMenuItem.PerformClick()
                  ' Only Main is open, so the click opened no window of the program's own.
                  Assert.Equal(1, Application.OpenForms.Count)
                End Sub)
  End Sub

  <Fact>
  Sub FileExitClosesTheProgram()
    Ui.WithMain(Sub(f)
                  f.ExitToolStripMenuItem.PerformClick()
                  ' Either state passes; the next line still requires Main to have left OpenForms.
                  Assert.True(f.IsDisposed OrElse Not f.Visible)
                  Assert.Empty(Application.OpenForms.OfType(Of Main))
                End Sub)
  End Sub

End Class
