''' <summary>
''' One test a job of frmMain, driven as a user would through the gateway stand-in.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    ReadOnly h As New Harness

    Public Sub Dispose() Implements IDisposable.Dispose
        h.Dispose()
    End Sub

    ' The program opened with the given registry values on the stand-in's data.
    Function OpenWith(ByVal ok As String, ByVal key As String, ByVal typesOf As String, ByVal ParamArray rows() As String) As frmMain
        h.StartGateway(typesOf, rows)
        Harness.SetRegistry(ok, key)
        Return h.Open()
    End Function

    ' Consent and a key: the program opens unlocked on the new-invitation page.
    Function OpenUnlocked(ByVal ParamArray rows() As String) As frmMain
        ' Each row is XML spliced into the data file before it is loaded, as Harness.Invitation
        ' builds them.
        Return OpenWith("1", Harness.Key, Harness.Key, rows)
    End Function

    ' The pkid column of the invitation list, top to bottom.
    Shared Function Shown(ByVal f As frmMain) As String
        ' Reads the grid, not the data file, giving for example "3,2,4,1".
        Return String.Join(",", f.grdview.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("pkid").Value.ToString()))
    End Function

    <Fact>
    Sub Start_FirstRunShowsTermsAndCode_ConsentAndKeyLoadTheFirstPage()
        ' SetRegistry deletes the key tree and writes no Nothing value, so neither consent nor key
        ' exists.
        Dim f As frmMain = OpenWith(Nothing, Nothing, Harness.Key)
        Assert.Equal(3, f.Tab.SelectedIndex)
        Dim code As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(f.lblCode.Text, "^vp ([A-P]{4})$")
        Assert.True(code.Success, f.lblCode.Text)
        Assert.Equal("vp(medzera)" & code.Groups(1).Value, f.lblCodeDes.Text)
        f.Dispose()

        Harness.SetRegistry("1", Harness.Key)
        f = h.Open()
        Assert.Equal(0, f.Tab.SelectedIndex)
        Assert.True(f.Tab.TabPages(0).Enabled)
        Assert.Equal(3, f.cbTypPozvankyID2.Items.Count)
        f.Dispose()

        ' Without the gateway the start reports its error.
        h.StopGateway()
        h.form = New frmMain
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() h.form.Show()))
    End Sub

    <Fact>
    Sub Terms_AcceptStoresConsent_RefuseWithdrawsIt()
        Dim f As frmMain = OpenWith(Nothing, Nothing, Harness.Key)
        ' Answering returns how many modal boxes its timer closed.
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.BtnAkceptujem.PerformClick()))
        Assert.Equal("1", Harness.RegistryValue("OK"))
        Assert.Equal(2, f.Tab.SelectedIndex)

        ' Setting SelectedIndex raises no Click, so ClickTab also calls OnClick.
        h.ClickTab(f.Tab, 3)
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnNesuhlasim.PerformClick()))
        Assert.Equal("0", Harness.RegistryValue("OK"))
        Assert.Equal(3, f.Tab.SelectedIndex)
        Assert.False(f.Tab.TabPages(2).Enabled)
    End Sub

    <Fact>
    Sub Activation_KeyStoredOnlyOnceTheSmsHasArrived()
        Dim f As frmMain = OpenWith("1", Nothing, "")
        Assert.Equal(2, f.Tab.SelectedIndex)
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnActivate.PerformClick()))
        Assert.Equal("", Harness.RegistryValue("Key"))

        ' SmsArrived saves before printing its line, and SendSms waits for that line, so the SMS
        ' is in the file before the next click.
        h.SendSms("421900000001 " & f.lblCode.Text)
        ' user_activation matches "vp <hash>" ignoring case, makes the one account with a GUID key
        ' and copies the unowned types to it.
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnActivate.PerformClick()))
        Dim account As DataRow = h.Rows("ucet").Single()
        Assert.Equal("421900000001", account("telefonne_cislo"))
        Assert.Equal(account("ac"), Harness.RegistryValue("Key"))
        Assert.True(f.PictureBox1.Enabled)
        Assert.Equal(3, f.cbTypPozvankyID2.Items.Count)
    End Sub

    <Fact>
    Sub NewInvitation_ListsLoad_TypeFillsFields_DeliveryEnablesBoxes()
        Dim f As frmMain = OpenUnlocked()
        Assert.Equal(3, f.cbDorucenie.Items.Count)
        Assert.Equal(11, f.DTPCas.Items.Count)

        f.cbTypPozvankyID2.SelectedIndex = 1
        Assert.Equal("Pripomíname Vám servisnú prehliadku vozidla.", f.txtSMSPozvanka.Text)
        Assert.Equal("Dobrý deň," & vbCrLf & "pripomíname Vám servisnú prehliadku vozidla." & vbCrLf & "S pozdravom", f.txtEmailPozvanka.Text)
        Assert.Equal(Today.AddDays(7), f.DTPDatum.Value)
        Assert.Equal(10.0, CDbl(f.DTPCas.SelectedValue))

        f.cbDorucenie.SelectedIndex = 1
        Assert.False(f.txtTC.Enabled)
        Assert.True(f.txtemailadresa.Enabled)
        f.cbDorucenie.SelectedIndex = 2
        Assert.True(f.txtTC.Enabled)
        Assert.True(f.txtEmailPozvanka.Enabled)
        f.cbDorucenie.SelectedIndex = 0
        Assert.True(f.txtSMSPozvanka.Enabled)
        Assert.False(f.txtemailadresa.Enabled)

        ' Without the gateway the page and the type's fields report the error.
        h.StopGateway()
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() h.ClickTab(f.Tab, 0)))
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.cbTypPozvankyID2.SelectedIndex = 0))
    End Sub

    <Fact>
    Sub Queue_ReachesTheGatewayAtTheDatePlusTheHour()
        Dim f As frmMain = OpenUnlocked()
        ' Type index 1 gives 7 days and hour 10, so datum is today plus 7 days plus 10 hours.
        f.cbTypPozvankyID2.SelectedIndex = 1
        f.cbDorucenie.SelectedIndex = 2
        f.txtTC.Text = "421900000002"
        f.txtemailadresa.Text = "jana@example.sk"
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSave.PerformClick()))

        Dim queued As DataRow = h.Rows("pozvanka").Single()
        Assert.Equal(Today.AddDays(7).AddHours(10), CDate(queued("datum")))
        Assert.Equal("3", queued("DorucenieID"))
        Assert.Equal("421900000002", queued("telefonne_cislo"))
        Assert.Equal("jana@example.sk", queued("email_adresa"))
        Assert.Equal("Pripomíname Vám servisnú prehliadku vozidla.", queued("sms"))
        Assert.Equal("false", queued("sent"))

        ' A failed save is reported, not shown as queued.
        h.StopGateway()
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSave.PerformClick()))
        Assert.Single(h.Rows("pozvanka"))
    End Sub

    <Fact>
    Sub Queue_EachInputCheckStopsIt()
        Dim f As frmMain = OpenUnlocked()
        ' Eleven digits, one short of the numbers other tests queue; each of the four saves must
        ' stop at its own check with one box, storing nothing.
        f.txtTC.Text = "42190000000"
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSave.PerformClick()))
        f.txtTC.Text = "421900000002"
        f.txtSMSPozvanka.Text = ""
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSave.PerformClick()))
        f.cbDorucenie.SelectedIndex = 1
        f.txtemailadresa.Text = ""
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSave.PerformClick()))
        f.txtemailadresa.Text = "jana@example.sk"
        f.txtEmailPozvanka.Text = ""
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSave.PerformClick()))
        Assert.Empty(h.Rows("pozvanka"))
    End Sub

    <Fact>
    Sub List_FiltersReachTheResult_RowsJoinPhoneAndAddress_DueOnesAreSent()
        ' Rows: 1 SMS sent 3 days ago, 2 e-mail due in 3 days, 3 both due in 5, 4 SMS an hour
        ' overdue. The search that loads the list first sends 4, then sorts by datum descending:
        ' 3, 2, 4, 1.
        Dim f As frmMain = OpenUnlocked(
            Harness.Invitation(1, 1, "421900000011", "", Today.AddDays(-3), True),
            Harness.Invitation(2, 2, "", "eva@example.sk", Today.AddDays(3), False),
            Harness.Invitation(3, 3, "421900000013", "jan@example.sk", Today.AddDays(5), False),
            Harness.Invitation(4, 1, "421900000014", "", Now.AddHours(-1), False))
        h.ClickTab(f.TABSMS, 1)
        Assert.Equal("3,2,4,1", Shown(f))
        ' Harness.Invitation gave pkid 3 the texts "sms 3" and "email 3"; the grid joins each pair
        ' with " / ".
        Assert.Equal("421900000013 / jan@example.sk", f.grdview.Rows(0).Cells("phone").Value)
        Assert.Equal("sms 3 / email 3", f.grdview.Rows(0).Cells("msg").Value)
        ' Row 2 is pkid 4, marked delivered by that search and saved as "true".
        Assert.Equal(True, f.grdview.Rows(2).Cells("OK").Value)
        Assert.Equal("true", h.Rows("pozvanka").Single(Function(r) r("pkid") = "4")("sent"))

        ' Sent gives 4 and 1 (4 just sent), unsent gives 3 and 2, SMS-only (DorucenieID 1) gives 4
        ' and 1, and e-mail-only (DorucenieID 2) gives just 2, since 3 has DorucenieID 3.
        Dim filters() As CheckBox = {f.chckSent, f.chckUnsent, f.chckSms, f.chckEmail}
        Dim expected() As String = {"4,1", "3,2", "4,1", "2"}
        For i As Integer = 0 To filters.Length - 1
            filters(i).Checked = True
            f.btnSearch.PerformClick()
            Assert.Equal(expected(i), Shown(f))
            filters(i).Checked = False
        Next
        f.chckOd.Checked = True
        f.DTPOd.Value = Today.AddDays(1)
        f.chckDo.Checked = True
        f.DTPDo.Value = Today.AddDays(4)
        f.btnSearch.PerformClick()
        Assert.Equal("2", Shown(f))
        f.chckOd.Checked = False
        f.chckDo.Checked = False
        f.chckTC.Checked = True
        f.txtTC2.Text = "jan@"
        f.btnSearch.PerformClick()
        Assert.Equal("3", Shown(f))

        ' A failed search is reported.
        h.StopGateway()
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.btnSearch.PerformClick()))
    End Sub

    <Fact>
    Sub Delete_UnsentAfterYes_KeptAfterNo_SentRefused()
        ' Nothing here is due and unsent, so loading sends nothing; descending dates give 2, 1, 3.
        Dim f As frmMain = OpenUnlocked(
            Harness.Invitation(1, 1, "421900000011", "", Today.AddDays(2), False),
            Harness.Invitation(2, 1, "421900000012", "", Today.AddDays(3), False),
            Harness.Invitation(3, 1, "421900000013", "", Today.AddDays(-2), True))
        h.ClickTab(f.TABSMS, 1)
        Assert.Equal("2,1,3", Shown(f))
        ' Answered No, the question leaves all three rows in both grid and file.
        Assert.Equal(1, h.PressDelete(DialogResult.No, 0))
        Assert.Equal("2,1,3", Shown(f))
        Assert.Equal(3, h.Rows("pozvanka").Length)

        Assert.Equal(1, h.PressDelete(DialogResult.Yes, 0))
        Assert.Equal("1,3", Shown(f))
        Assert.Equal({"1", "3"}, h.Rows("pozvanka").Select(Function(r) CStr(r("pkid"))))

        Assert.Equal(1, h.PressDelete(DialogResult.OK, 1))
        Assert.Equal("1,3", Shown(f))
        Assert.Equal(2, h.Rows("pozvanka").Length)

        ' When the gateway's delete fails, the question is followed by the error and the row stays.
        h.StopGateway()
        ' Two boxes: the question, answered Yes, then the error.
        Assert.Equal(2, h.PressDelete(DialogResult.Yes, 0))
        Assert.Equal("1,3", Shown(f))
    End Sub

    <Fact>
    Sub Templates_TypeLoadsFields_SaveStoresText_NonNumericDaysRefused()
        Dim f As frmMain = OpenUnlocked()
        h.ClickTab(f.Tab, 1)
        f.cbTypPozvankyID.SelectedIndex = 2
        Assert.Equal("Pozývame Vás na stretnutie.", f.txtSMS.Text)
        Assert.Equal("Dobrý deň," & vbCrLf & "pozývame Vás na stretnutie." & vbCrLf & "S pozdravom", f.txtEmail.Text)
        Assert.Equal("0", f.txtDni.Text)
        Assert.Equal(14.0, CDbl(f.cbHodina.SelectedValue))

        f.txtSMS.Text = "Pozývame Vás na poradu."
        f.txtDni.Text = "2"
        ' save_pozvanka overwrites the row for this account and TypPozvankyID 3, the type at index
        ' 2.
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.Button1.PerformClick()))
        Dim saved As DataRow = h.Rows("typ").Single(Function(r) r("TypPozvankyID") = "3")
        Assert.Equal({"Stretnutie", "Pozývame Vás na poradu.", "2", "14"}, {saved("nazov"), saved("sms"), saved("dni"), saved("cas")})

        f.txtSMS.Text = "Iný text"
        f.txtDni.Text = "dva"
        ' A days value that is no number is refused before any save, so the stored text stays.
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.Button1.PerformClick()))
        Assert.Equal("Pozývame Vás na poradu.", h.Rows("typ").Single(Function(r) r("TypPozvankyID") = "3")("sms"))

        h.StopGateway()
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() f.cbTypPozvankyID.SelectedIndex = 0))
    End Sub

    <Fact>
    Sub Credit_ShowsTheStoredCreditAndThePrice()
        ' The account row gives Harness.Key kredit 12.5; the expected text formats 12.5 in the
        ' current culture, as the label must.
        Dim f As frmMain = OpenUnlocked("<ucet><telefonne_cislo>421900000001</telefonne_cislo><ac>" & Harness.Key & "</ac><kredit>12.5</kredit></ucet>")
        h.ClickTab(f.Tab, 2)
        Assert.Equal(12.5.ToString(), f.lblCredit.Text)
        Assert.Equal("1 SMS = 0,05 EUR", f.lblprice.Text)

        ' Without the gateway the page reports the error.
        h.StopGateway()
        Assert.Equal(1, h.Answering(DialogResult.OK, Sub() h.ClickTab(f.Tab, 2)))
    End Sub

    <Fact>
    Sub ComboHelpers_SelectTheItemWithTheValue()
        ' A reply-shaped table of pkid and nazov; no gateway runs and the form is never shown,
        ' only used for its helpers.
        Dim ds As New DataSet
        Dim hours As DataTable = ds.Tables.Add()
        hours.Columns.Add("pkid", GetType(Double))
        hours.Columns.Add("nazov")
        hours.Rows.Add(8, "8:00")
        hours.Rows.Add(9, "9:00")
        h.form = New frmMain
        Dim cmb As New ComboBox
        h.form.naplnKombo(cmb, ds)
        h.form.nastavHodnotuKombo(cmb, "9")
        Assert.Equal("9:00", cmb.SelectedItem.ToString())
        ' No item has 7, so the selection stays on index 1, "9:00".
        h.form.nastavHodnotuKombo(cmb, "7")
        Assert.Equal(1, cmb.SelectedIndex)
    End Sub
End Class
