Imports System.Threading

''' <summary>
''' Drives the program's forms as a user would: on a thread of their own, in a fresh working
''' folder, with message and input boxes answered from a queue.
''' </summary>
Module Ui

  Private Replies As New Queue(Of String)
  Private Unexpected As String

  ''' <summary>
  ''' The next boxes get these answers in order: a button's text, or "=text" to type text and press OK.
  ''' </summary>
  Sub Answer(ByVal ParamArray Texts() As String)
    For Each t As String In Texts
      Replies.Enqueue(t)
    Next
  End Sub

  ''' <summary>
  ''' Runs Body on a new UI thread in an empty working folder; a box that no answer was queued for
  ''' fails the test.
  ''' </summary>
  Sub Run(ByVal Body As Action)
    Dim Failure As Exception = Nothing
    Replies.Clear()
    Unexpected = Nothing
    Dim t As New Thread(Sub()
                          Dim Watch As New Windows.Forms.Timer With {.Interval = 50}
                          Try
                            Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
                            IpChanger.My.MySettings.Default.Language = ""
                            AddHandler Watch.Tick, AddressOf AnswerBoxes
                            Watch.Start()
                            Body()
                          Catch ex As Exception
                            Failure = ex
                          Finally
                            Watch.Dispose()
                          End Try
                        End Sub)
    t.CurrentUICulture = New Globalization.CultureInfo("en-US")
    t.SetApartmentState(ApartmentState.STA)
    t.Start()
    t.Join()
    If Failure IsNot Nothing Then
      Throw New Exception("The test failed on the UI thread", Failure)
    End If
    Assert.Null(Unexpected)
    Assert.Empty(Replies)
  End Sub

  ''' <summary>
  ''' Runs Body with Main shown, as the program shows it, after IpList.xml is written from IpList
  ''' where one is given.
  ''' </summary>
  Sub WithMain(ByVal Body As Action(Of Main), Optional ByVal IpList As XElement = Nothing)
    Run(Sub()
          If IpList IsNot Nothing Then
            IpList.Save("IpList.xml")
          End If
          Using f As New Main
            f.Show()
            Application.DoEvents()
            Body(f)
          End Using
        End Sub)
  End Sub

  Private Sub AnswerBoxes(ByVal sender As Object, ByVal e As EventArgs)
    For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray
      If Replies.Count = 0 Then
        Unexpected = "Unexpected box: " & Box.Text
        Box.Close()
        Continue For
      End If
      Dim Reply As String = Replies.Dequeue
      If Reply.StartsWith("=") Then
        Controls(Box).OfType(Of TextBox).First.Text = Reply.Substring(1)
        Reply = "OK"
      End If
      Controls(Box).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = Reply).PerformClick()
    Next
  End Sub

  Function Controls(ByVal Parent As Control) As IEnumerable(Of Control)
    Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
  End Function

  ''' <summary>
  ''' Chooses the first adapter that has an IPv4 address and returns its TCP/IP key.
  ''' </summary>
  Function ChooseAdapter(ByVal f As Main) As Microsoft.Win32.RegistryKey
    Dim Nic = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces.First(Function(n) f.CboInterface.Items.Contains(n.Name) AndAlso _
      n.GetIPProperties.UnicastAddresses.Any(Function(a) a.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork))
    f.CboInterface.SelectedItem = Nic.Name
    Return Microsoft.Win32.Registry.LocalMachine.CreateSubKey("System\CurrentControlSet\Services\TcpIp\Parameters\Interfaces\" & f.TxtTemp.Text)
  End Function

End Module
