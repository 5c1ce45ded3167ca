''' <summary>
''' What a test of frmMain sets up: the gateway stand-in from stubs/ with the test's own data file,
''' the program's registry values, the real form, and an answer for each message box it shows.
''' </summary>
Public Class Harness
    Implements IDisposable

    Public Const Key As String = "0123456789abcdef0123456789abcdef"
    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "notifikator-" & Guid.NewGuid().ToString("N"))
    Dim gateway As Diagnostics.Process
    Public form As frmMain

    ' As My.MyApplication does before the program's form is made.
    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    ' The stand-in starts from its shipped defaults, whose invitation types become those of the
    ' account typesOf ("": the defaults that each new account gets), with the given rows added.
    Sub StartGateway(ByVal typesOf As String, ByVal ParamArray rows() As String)
        Dim stubs As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "bin")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "gateway.xml"), File.ReadAllText(Path.Combine(stubs, "defaults.xml")) _
            .Replace("<ac />", "<ac>" & typesOf & "</ac>").Replace("</gateway>", String.Join("", rows) & "</gateway>"))
        Dim start As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(stubs, "Gateway.exe") & """")
        start.WorkingDirectory = folder
        start.UseShellExecute = False
        start.RedirectStandardInput = True
        start.RedirectStandardOutput = True
        gateway = Diagnostics.Process.Start(start)
        gateway.StandardOutput.ReadLine()
    End Sub

    ' The gateway gone: each later call of the program fails.
    Sub StopGateway()
        gateway.Kill()
        gateway.WaitForExit()
        gateway = Nothing
    End Sub

    ' A line typed on the stand-in's console: an SMS arriving at the gateway.
    Sub SendSms(ByVal line As String)
        gateway.StandardInput.WriteLine(line)
        gateway.StandardOutput.ReadLine()
    End Sub

    Shared Function Invitation(ByVal pkid As Integer, ByVal dorucenie As Integer, ByVal phone As String, ByVal address As String, ByVal datum As Date, ByVal sent As Boolean) As String
        Return String.Format("<pozvanka><pkid>{0}</pkid><ac>{1}</ac><DorucenieID>{2}</DorucenieID><TypPozvankyID>1</TypPozvankyID>" &
            "<telefonne_cislo>{3}</telefonne_cislo><email_adresa>{4}</email_adresa><datum>{5:s}</datum><sent>{6}</sent>" &
            "<dorucenka>{6}</dorucenka><sms>{7}</sms><email>{8}</email></pozvanka>", pkid, Key, dorucenie, phone, address, datum,
            sent.ToString().ToLower(), If(phone = "", "", "sms " & pkid), If(address = "", "", "email " & pkid))
    End Function

    ' The stand-in's data as it stands in its file.
    Function Rows(ByVal table As String) As DataRow()
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(folder, "gateway.xml"))
        If ds.Tables(table) Is Nothing Then Return New DataRow() {}
        Return ds.Tables(table).Select()
    End Function

    Shared Sub SetRegistry(ByVal ok As String, ByVal activationKey As String)
        Registry.CurrentUser.DeleteSubKeyTree("software\Notifikator", False)
        Dim values As RegistryKey = Registry.CurrentUser.CreateSubKey("software\Notifikator")
        If ok IsNot Nothing Then values.SetValue("OK", ok)
        If activationKey IsNot Nothing Then values.SetValue("Key", activationKey)
        values.Close()
    End Sub

    Shared Function RegistryValue(ByVal name As String) As String
        Return Registry.CurrentUser.OpenSubKey("software\Notifikator").GetValue(name, "")
    End Function

    Function Open() As frmMain
        form = New frmMain
        Answering(DialogResult.OK, Sub() form.Show())
        Return form
    End Function

    ' Runs the action while a timer answers each message box that it shows; returns how many.
    Function Answering(ByVal answer As DialogResult, ByVal action As Action) As Integer
        Dim answered As New List(Of Form)
        Dim timer As New Timer
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If box.Modal AndAlso Not answered.Contains(box) Then
                                           answered.Add(box)
                                           box.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return answered.Count
    End Function

    ' A click on a tab's header, which is what the form's Click handlers wait for.
    Sub ClickTab(ByVal tabs As TabControl, ByVal index As Integer)
        tabs.SelectedIndex = index
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tabs, {EventArgs.Empty})
    End Sub

    ' The Delete key pressed in the grid on its selected row.
    Function PressDelete(ByVal answer As DialogResult, ByVal row As Integer) As Integer
        form.grdview.ClearSelection()
        form.grdview.Rows(row).Selected = True
        Return Answering(answer, Sub() GetType(DataGridView).GetMethod("ProcessDataGridViewKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                     .Invoke(form.grdview, {New KeyEventArgs(Keys.Delete)}))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        If gateway IsNot Nothing Then StopGateway()
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub
End Class
