' The gateway stand-in: a small working replacement for the SMS and e-mail invitation gateway that
' Notifikator reaches over SOAP. It serves the contract of src/lanbevo_bulk/Reference.vb at the
' address in App.config and keeps its data in one XML file (a DataSet). Each line typed on its
' console, "<phone> <text>", is an SMS arriving at the gateway; invitations whose time has come
' are written to the console instead of being sent. Billing is not rebuilt: credit is only what
' the data file holds.

Module Gateway
    Sub Main()
        Dim host As New ServiceHost(New GatewayService)
        host.AddServiceEndpoint(GetType(lanbevo_bulk.sms_serviceSoap), New BasicHttpBinding, ConfigurationManager.AppSettings("address"))
        host.Open()
        Console.WriteLine("Gateway stand-in at " & ConfigurationManager.AppSettings("address") & ", data in " & GatewayService.dataFile)
        Console.WriteLine("Type an arriving SMS as: <phone> <text>, e.g. 421900000000 vp ABCD")
        Do
            Dim line As String = Console.ReadLine()
            If line Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
            Dim parts() As String = line.Trim().Split(New Char() {" "c}, 2)
            If parts.Length = 2 Then GatewayService.SmsArrived(parts(0), parts(1).Trim())
        Loop
    End Sub
End Module

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class GatewayService
    Implements lanbevo_bulk.sms_serviceSoap

    Public Shared ReadOnly dataFile As String = IO.Path.GetFullPath(ConfigurationManager.AppSettings("dataFile"))
    Shared ReadOnly data As DataSet = Load()

    Shared Function Load() As DataSet
        Dim ds As New DataSet("gateway")
        AddTable(ds, "ucet", "telefonne_cislo", "ac", "kredit:Double")
        AddTable(ds, "sms", "telefonne_cislo", "text")
        AddTable(ds, "typ", "ac", "TypPozvankyID:Double", "nazov", "sms", "email", "dni:Double", "cas:Double")
        AddTable(ds, "pozvanka", "pkid:Double", "ac", "DorucenieID:Double", "TypPozvankyID:Double", "telefonne_cislo", "email_adresa", "datum:DateTime", "sent:Boolean", "dorucenka:Boolean", "sms", "email")
        AddTable(ds, "cas", "pkid:Double", "nazov")
        AddTable(ds, "dorucenie", "pkid:Double", "nazov")
        If IO.File.Exists(dataFile) Then
            ds.ReadXml(dataFile)
        Else
            ds.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "defaults.xml"))
        End If
        Return ds
    End Function

    ' A column given as "name:Type" has that type; the others are strings that start empty.
    Shared Sub AddTable(ByVal ds As DataSet, ByVal name As String, ByVal ParamArray columns() As String)
        Dim table As DataTable = ds.Tables.Add(name)
        For Each column As String In columns
            Dim parts() As String = column.Split(":"c)
            If parts.Length = 2 Then
                table.Columns.Add(parts(0), Type.GetType("System." & parts(1)))
            Else
                table.Columns.Add(parts(0), GetType(String)).DefaultValue = ""
            End If
        Next
    End Sub

    Shared Sub Save()
        data.WriteXml(dataFile)
    End Sub

    ' The rows of source that keep accepts, with the given columns, as a reply of their own.
    Shared Function Reply(ByVal source As DataTable, ByVal keep As Func(Of DataRow, Boolean), ByVal sort As String, ByVal ParamArray columns() As String) As DataSet
        Dim chosen As DataTable = source.Clone()
        For Each row As DataRow In source.Rows
            If keep(row) Then chosen.ImportRow(row)
        Next
        Dim view As New DataView(chosen)
        view.Sort = sort
        Dim ds As New DataSet
        ds.Tables.Add(view.ToTable(source.TableName, False, columns))
        Return ds
    End Function

    Shared Sub SmsArrived(ByVal phone As String, ByVal text As String)
        SyncLock data
            data.Tables("sms").Rows.Add(phone, text)
            Save()
            Console.WriteLine("SMS from " & phone & " arrived: " & text)
        End SyncLock
    End Sub

    Public Function good_version_notifikator(ByVal ver As Double) As Boolean Implements lanbevo_bulk.sms_serviceSoap.good_version_notifikator
        Return ver >= Double.Parse(ConfigurationManager.AppSettings("minVersion"), Globalization.CultureInfo.InvariantCulture)
    End Function

    ' The number from which "vp <code>" has arrived gets its account, made on its first activation
    ' with a copy of the default invitation types.
    Public Function user_activation(ByVal Hash As String) As String Implements lanbevo_bulk.sms_serviceSoap.user_activation
        SyncLock data
            For Each sms As DataRow In data.Tables("sms").Rows
                If String.Equals(CStr(sms("text")), "vp " & Hash, StringComparison.OrdinalIgnoreCase) Then
                    Dim phone As String = CStr(sms("telefonne_cislo"))
                    For Each account As DataRow In data.Tables("ucet").Rows
                        If CStr(account("telefonne_cislo")) = phone Then Return CStr(account("ac"))
                    Next
                    Dim ac As String = Guid.NewGuid().ToString("N")
                    data.Tables("ucet").Rows.Add(phone, ac, 0)
                    For Each typ As DataRow In data.Tables("typ").Select("ac = ''")
                        data.Tables("typ").Rows.Add(ac, typ("TypPozvankyID"), typ("nazov"), typ("sms"), typ("email"), typ("dni"), typ("cas"))
                    Next
                    Save()
                    Return ac
                End If
            Next
        End SyncLock
        Return ""
    End Function

    Public Function get_typy_pozvanok(ByVal ac As String, ByVal TypPozvankyID As Double) As DataSet Implements lanbevo_bulk.sms_serviceSoap.get_typy_pozvanok
        SyncLock data
            Return Reply(data.Tables("typ"), Function(r) CStr(r("ac")) = ac AndAlso (TypPozvankyID = 0 OrElse CDbl(r("TypPozvankyID")) = TypPozvankyID),
                         "TypPozvankyID", "TypPozvankyID", "nazov", "sms", "email", "dni", "cas")
        End SyncLock
    End Function

    Public Sub save_pozvanka(ByVal ac As String, ByVal pkid As Double, ByVal TypPozvankyID As Double, ByVal nazov As String, ByVal sms As String, ByVal email As String, ByVal dni As Double, ByVal cas As Double) Implements lanbevo_bulk.sms_serviceSoap.save_pozvanka
        SyncLock data
            Dim typ As DataRow = Nothing
            For Each row As DataRow In data.Tables("typ").Rows
                If CStr(row("ac")) = ac AndAlso CDbl(row("TypPozvankyID")) = TypPozvankyID Then typ = row
            Next
            If typ Is Nothing Then typ = data.Tables("typ").Rows.Add(ac, TypPozvankyID)
            typ("nazov") = nazov
            typ("sms") = sms
            typ("email") = email
            typ("dni") = dni
            typ("cas") = cas
            Save()
        End SyncLock
    End Sub

    Public Function nt_pozvanky() As DataSet Implements lanbevo_bulk.sms_serviceSoap.nt_pozvanky
        SyncLock data
            Return Reply(data.Tables("dorucenie"), Function(r) True, "pkid", "pkid", "nazov")
        End SyncLock
    End Function

    Public Function get_casy() As DataSet Implements lanbevo_bulk.sms_serviceSoap.get_casy
        SyncLock data
            Return Reply(data.Tables("cas"), Function(r) True, "pkid", "pkid", "nazov")
        End SyncLock
    End Function

    Public Sub save_pozvanka_calendar(ByVal ac As String, ByVal DorucenieID As Double, ByVal TypPozvankyID As Double, ByVal sms As String, ByVal email As String, ByVal datum As Date, ByVal telefonne_cislo As String, ByVal email_adresa As String) Implements lanbevo_bulk.sms_serviceSoap.save_pozvanka_calendar
        SyncLock data
            Dim table As DataTable = data.Tables("pozvanka")
            Dim pkid As Object = table.Compute("MAX(pkid)", "")
            table.Rows.Add(If(IsDBNull(pkid), 1, CDbl(pkid) + 1), ac, DorucenieID, TypPozvankyID, telefonne_cislo, email_adresa, datum, False, False, sms, email)
            Save()
        End SyncLock
    End Sub

    ' Reading the account's invitations first sends those whose time has come: to the console.
    Public Function search(ByVal ac As String, ByVal bSent As Boolean, ByVal bUnsent As Boolean, ByVal bSMSOnly As Boolean, ByVal bEmailOnly As Boolean, ByVal datumOd As Date, ByVal datumDo As Date, ByVal tc As String) As DataSet Implements lanbevo_bulk.sms_serviceSoap.search
        SyncLock data
            Dim sentNow As Boolean = False
            For Each row As DataRow In data.Tables("pozvanka").Rows
                If CStr(row("ac")) = ac AndAlso Not CBool(row("sent")) AndAlso CDate(row("datum")) <= Now Then
                    If CStr(row("telefonne_cislo")) <> "" Then Console.WriteLine("SMS to " & CStr(row("telefonne_cislo")) & ": " & CStr(row("sms")))
                    If CStr(row("email_adresa")) <> "" Then Console.WriteLine("E-mail to " & CStr(row("email_adresa")) & ": " & CStr(row("email")))
                    row("sent") = True
                    row("dorucenka") = True
                    sentNow = True
                End If
            Next
            If sentNow Then Save()
            Dim found As DataSet = Reply(data.Tables("pozvanka"),
                Function(r) CStr(r("ac")) = ac AndAlso
                    Not (bSent AndAlso Not CBool(r("sent"))) AndAlso Not (bUnsent AndAlso CBool(r("sent"))) AndAlso
                    Not (bSMSOnly AndAlso CDbl(r("DorucenieID")) <> 1) AndAlso Not (bEmailOnly AndAlso CDbl(r("DorucenieID")) <> 2) AndAlso
                    CDate(r("datum")).Date >= datumOd.Date AndAlso CDate(r("datum")).Date <= datumDo.Date AndAlso
                    (tc = "" OrElse CStr(r("telefonne_cislo")).Contains(tc) OrElse CStr(r("email_adresa")).Contains(tc)),
                "datum DESC", "pkid", "telefonne_cislo", "email_adresa", "datum", "sent", "dorucenka", "sms", "email")
            Dim rows As DataRowCollection = found.Tables(0).Rows
            While rows.Count > 500
                rows.RemoveAt(500)
            End While
            Return found
        End SyncLock
    End Function

    Public Sub delete_pozvanka_calendar(ByVal ac As String, ByVal pkid As Double) Implements lanbevo_bulk.sms_serviceSoap.delete_pozvanka_calendar
        SyncLock data
            For Each row As DataRow In data.Tables("pozvanka").Select()
                If CStr(row("ac")) = ac AndAlso CDbl(row("pkid")) = pkid AndAlso Not CBool(row("sent")) Then row.Delete()
            Next
            data.AcceptChanges()
            Save()
        End SyncLock
    End Sub

    Public Function get_credit(ByVal ac As String) As Double Implements lanbevo_bulk.sms_serviceSoap.get_credit
        SyncLock data
            For Each account As DataRow In data.Tables("ucet").Rows
                If CStr(account("ac")) = ac Then Return CDbl(account("kredit"))
            Next
        End SyncLock
        Return 0
    End Function

    Public Function get_price(ByVal ac As String) As String Implements lanbevo_bulk.sms_serviceSoap.get_price
        Return ConfigurationManager.AppSettings("price")
    End Function

    ' Not served: the program never calls these.
    Public Function good_version(ByVal ver As Double) As Boolean Implements lanbevo_bulk.sms_serviceSoap.good_version
        Throw New NotSupportedException()
    End Function

    Public Function get_sent_sms(ByVal ac As String) As DataSet Implements lanbevo_bulk.sms_serviceSoap.get_sent_sms
        Throw New NotSupportedException()
    End Function

    Public Function get_typy_pozvanokZA(ByVal ac As String, ByVal TypPozvankyID As Double) As DataSet Implements lanbevo_bulk.sms_serviceSoap.get_typy_pozvanokZA
        Throw New NotSupportedException()
    End Function

    Public Function send_sms(ByVal ac As String, ByVal phone As String, ByVal msg As String) As Double Implements lanbevo_bulk.sms_serviceSoap.send_sms
        Throw New NotSupportedException()
    End Function
End Class
