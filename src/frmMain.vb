''' <summary>
''' Runs a WinForms client for a SOAP service that sends SMS and e-mail invitations. On load it
''' checks the network and the client version, makes a random four-letter code, and reads a
''' license-agreement flag and an activation key from the current user's registry. appStatus turns
''' those two flags into the tabs and controls that can be used, and the agree, disagree and
''' activate buttons write the registry and then rerun it. Once the form is activated, the key in ac
''' goes with every service call: loading and editing invitation templates, queuing one invitation
''' for a date and hour, listing queued ones and deleting unsent ones. Combo boxes are bound to
''' table 0 of each returned DataSet, with nazov as the display text.
''' </summary>
Public Class frmMain
#Region "Premenne"
    Dim cn As OleDb.OleDbConnection
    ''' <summary>
    ''' Activation key, taken from the registry value "Key" or returned by user_activation. It is
    ''' the first argument of every service call; empty means not activated.
    ''' </summary>
    Dim ac As String
    ''' <summary>
    ''' Four letters, each from A to P, made on load, shown to the user and sent to user_activation.
    ''' </summary>
    Dim code As String
    ''' <summary>
    ''' True while no activation key is stored. appStatus disables the form while it is set.
    ''' </summary>
    Dim bLock As Boolean
    ''' <summary>
    ''' True when the registry value "OK" is "1", meaning the license was accepted.
    ''' </summary>
    Dim bAgree As Boolean
    Dim typ_pozvanky_pkid As Double
#End Region


#Region "Funkcie/procesy"


    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Any exception skips every later step, including agreeVerify, and the form keeps its
        ' designer state; the exception's message is shown.
        Try
            ' Exiting here skips the version check, key reading and appStatus, so the controls
            ' keep their designer state.
            If Not (System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()) Then
                MsgBox("Sieť je nedostupná! Skontrolujte svoje pripojenie!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
            Dim bIsVersionOK As Boolean
            ' End stops the whole process at once when the service rejects client version 1.0.
            bIsVersionOK = wp1.good_version_notifikator(1.0)
            If Not bIsVersionOK Then
                MsgBox("Nepodporovaná verzia. Stiahnite si prosím novšiu verziu na bulkmsg.example")
                End
            End If


            'Bezpecnostny kod
            Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            Dim rb(3) As Byte
            rng.GetBytes(rb)
            ' Mod binds tighter than +, so each byte maps to 65 + (byte Mod 16), the letters A to
            ' P. For example, a byte of 200 gives 200 Mod 16 = 8, then Chr(73) = "I".
            code = Chr(65 + rb(0) Mod 16) & Chr(65 + rb(1) Mod 16) & Chr(65 + rb(2) Mod 16) & Chr(65 + rb(3) Mod 16)
            ' The code is appended, so the designer text of both labels acts as a prefix.
            lblCode.Text = lblCode.Text & code
            lblCodeDes.Text = lblCodeDes.Text & code

            'Zabezpecenie aktivacneho kluca
            Dim ClKey As Microsoft.Win32.RegistryKey
            ' CreateSubKey makes sure the subkey exists, because OpenSubKey on the next path
            ' returns Nothing for a missing key and the later SetValue would then throw.
            ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            ClKey.CreateSubKey("Notifikator")
            ClKey.Close()

            ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("software\Notifikator", True)
            ClKey.SetValue("AK", "Activation")
            ' A missing "Key" value reads as "", which sets bLock below.
            ac = ClKey.GetValue("Key", "")

            If ac = "" Then bLock = True

            'zabezpecenie podmienen licencie
            ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("software\Notifikator", True)
            ClKey.SetValue("AK", "Agree")
            Dim sA As String
            sA = ClKey.GetValue("OK", "")
            ' bAgree is set here, but agreeVerify reads the same value again and sets it either
            ' way.
            If sA = "1" Then bAgree = True

            Me.Text = "Copyright 2010, bulkmsg.example, v. 1.09"

            ' This must run last, after bLock and ac are known, because appStatus and Tab0 depend
            ' on both.
            agreeVerify()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Rereads the registry value "OK" into bAgree, true only for "1", then reapplies the control
    ''' states through appStatus. The button handlers call it after writing the value.
    ''' </summary>
    Sub agreeVerify()
        Dim ClKey As Microsoft.Win32.RegistryKey
        ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
        ClKey.CreateSubKey("MiraTec")
        ClKey.Close()

        Dim sA As String
        ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("software\Notifikator", True)
        ClKey.SetValue("AK", "Agree")
        sA = ClKey.GetValue("OK", "")
        If sA = "1" Then
            bAgree = True
            appStatus()
        Else
            bAgree = False
            appStatus()
        End If
    End Sub
    ''' <summary>
    ''' First enables or disables every top-level control as a block, then re-enables particular
    ''' parts. The order matters, because the later steps override the blanket disable.
    ''' </summary>
    Sub appStatus()
        'licenkcne ppdmienky
        If bLock Or (Not bAgree) Then 'ak nie je aktivacia 
            'SETTING THE DISABLED STATUS
            For Each c As Object In Me.Controls

                Try
                    ' Late-bound assignment. A control without this property throws, and the empty
                    ' Catch skips it.
                    c.enabled = False
                Catch ex As Exception

                End Try
                Try

                    c.disabled = True
                Catch ex As Exception

                End Try

            Next
        Else 'ak je aktivacia
            'SETTING THE ENABLED STATUS
            For Each c As Object In Me.Controls

                Try
                    c.enabled = True
                Catch ex As Exception

                End Try

                Try

                    c.disabled = False
                Catch ex As Exception

                End Try

            Next
        End If

        ' Not agreed: only the license tab (index 3) and its two buttons stay usable, and that tab
        ' is selected.
        If Not bAgree Then
            btnNesuhlasim.Enabled = True
            BtnAkceptujem.Enabled = True
            Tab.TabPages(0).Enabled = False
            Tab.TabPages(1).Enabled = False
            Tab.TabPages(2).Enabled = False
            Tab.TabPages(3).Enabled = True
            Tab.SelectedIndex = 3
            Tab.Enabled = True
        End If
        'licenkcne ppdmienky

        If bAgree And bLock Then
            Tab.TabPages(0).Enabled = False
            Tab.TabPages(1).Enabled = False
            Tab.TabPages(2).Enabled = True
            Tab.TabPages(3).Enabled = True
            gpActivation.Enabled = True
            btnActivate.Enabled = True
            Tab.Enabled = True
            Tab.SelectedIndex = 2
            MsgBox("Licenčné podmienky boli akceptované. Vložte do aplikácie svoje t.č. podľa pokynov v 'Aktivácia / vloženie nového čísla'!")

        End If

        ' Agreed and activated: the combo boxes on the first tab are loaded from the service.
        If bAgree And Not bLock Then
            Tab0()
        End If


    End Sub
    ''' <summary>
    ''' Writes "0" to "OK", then agreeVerify reads it back, so bAgree becomes false and the form is
    ''' locked to the license tab.
    ''' </summary>
    Private Sub btnNesuhlasim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNesuhlasim.Click
        Dim ClKey As Microsoft.Win32.RegistryKey


        ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("software\Notifikator", True)
        ClKey.SetValue("AK", "Agree")
        Dim sA As String
        sA = ClKey.GetValue("OK", "")

        ' "OK" is written only here and in BtnAkceptujem_Click; the earlier read into sA does not
        ' affect the outcome.
        ClKey.SetValue("OK", "0")
        ClKey.Close()
        agreeVerify()
        MsgBox("Ďakujeme za nainštalovanie aplikácie. Odporúčame ju odinštalovať z vášho počítača.")

    End Sub

    Private Sub BtnAkceptujem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAkceptujem.Click
        Dim ClKey As Microsoft.Win32.RegistryKey
        ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("software\Notifikator", True)
        ClKey.SetValue("AK", "Agree")
        Dim sA As String
        sA = ClKey.GetValue("OK", "")
        ' Stores acceptance as "1", the only value agreeVerify treats as agreed.
        ClKey.SetValue("OK", "1")
        ClKey.Close()
        agreeVerify()

    End Sub

    ''' <summary>
    ''' Asks the service for an activation key tied to code. A reply longer than 10 characters is
    ''' taken as the key and stored; any shorter reply means activation is still pending.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        If Not (System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()) Then
            MsgBox("Sieť je nedostupná! Skontrolujte svoje pripojenie!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
        ac = wp1.user_activation(code)
        If ac.Length > 10 Then
            Dim ClKey As Microsoft.Win32.RegistryKey
            ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            ClKey.CreateSubKey("MiraTec")
            ClKey.Close()
            ClKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("software\Notifikator", True)
            ClKey.SetValue("AK", "Activation")
            Dim sA As String
            sA = ClKey.GetValue("Key", "")
            ' The key goes to the registry so that OnLoad finds it next time and leaves bLock
            ' false.
            ClKey.SetValue("Key", ac)
            ClKey.Close()
            bLock = False
            ' With bLock now false, appStatus enables the form and, if bAgree is set, loads Tab0.
            appStatus()
            MsgBox("Ďakujeme za zaslanie aktivačnej SMS, číslo je do aplikácie vložené! Zavrite a otvorte aplikáciu nanovo!", MsgBoxStyle.Information)

        Else
            MsgBox("Aplikácia stále čaká sa na zaslanie aktivačnej SMS podľa pokynov!", MsgBoxStyle.Information)
        End If

    End Sub

#End Region

#Region "Typy pozvánok"

    ''' <summary>
    ''' Fills the three combo boxes of the invitation tab. The type list comes from
    ''' get_typy_pozvanok with id 0, while the SelectedIndexChanged handlers pass a chosen id and
    ''' read only row 0. Binding cbTypPozvankyID2 raises its SelectedIndexChanged, which fills the
    ''' template fields.
    ''' </summary>
    Sub Tab0()
        Try
            Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
            Dim ds As DataSet = wp1.get_typy_pozvanok(ac, 0)
            ' ValueMember and DisplayMember are set before DataSource, so the binding takes the
            ' right columns when the rows arrive.
            Me.cbTypPozvankyID2.ValueMember = "TypPozvankyID"
            Me.cbTypPozvankyID2.DisplayMember = "nazov"
            Me.cbTypPozvankyID2.DataSource = ds.Tables(0)
            Me.cbTypPozvankyID2.SelectedIndex = 0

            Dim ds1 As DataSet = wp1.nt_pozvanky
            Me.cbDorucenie.ValueMember = "pkid"
            Me.cbDorucenie.DisplayMember = "nazov"
            Me.cbDorucenie.DataSource = ds1.Tables(0)
            Me.cbDorucenie.SelectedIndex = 0

            Dim dsCasy As DataSet = wp1.get_casy()
            Me.DTPCas.ValueMember = "pkid"
            Me.DTPCas.DisplayMember = "nazov"
            Me.DTPCas.DataSource = dsCasy.Tables(0)
            ' The sixth row is preselected. With fewer than six rows this throws; the Catch shows
            ' the error and skips nothing further because it is the last step.
            Me.DTPCas.SelectedIndex = 5
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads data for the tab that was clicked: index 0 invitations, 1 template editing, 2 credit
    ''' and price. Other indexes load nothing.
    ''' </summary>
    Private Sub Tab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab.Click
        Try
            'aktivny tab
            If Me.Tab.SelectedIndex = 0 Then
                'typy pozvánok 
                Tab0()

            ElseIf Me.Tab.SelectedIndex = 1 Then
                'typy pozvánok
                Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
                Dim ds As DataSet = wp1.get_typy_pozvanok(ac, 0)
                Me.cbTypPozvankyID.ValueMember = "TypPozvankyID"
                Me.cbTypPozvankyID.DisplayMember = "nazov"
                Me.cbTypPozvankyID.DataSource = ds.Tables(0)
                Me.cbTypPozvankyID.SelectedIndex = 0

                Dim dsCasy As DataSet = wp1.get_casy()
                Me.cbHodina.ValueMember = "pkid"
                Me.cbHodina.DisplayMember = "nazov"
                Me.cbHodina.DataSource = dsCasy.Tables(0)
                ' Row 5 is preselected in the hour list here too, so fewer than six rows throw and
                ' the Catch shows the error.
                Me.cbHodina.SelectedIndex = 5

                grdview.Focus()

            ElseIf Me.Tab.SelectedIndex = 2 Then
                'Credit
                If Not (System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()) Then
                    MsgBox("Sieť je nedostupná! Skontrolujte svoje pripojenie!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
                ' Credit and price are re-fetched on every click of the tab, so they are never
                ' cached.
                Me.lblCredit.Text = wp1.get_credit(ac)
                Me.lblprice.Text = wp1.get_price(ac)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub


    ''' <summary>
    ''' Adds only the nazov column as plain items, with no key kept.
    ''' </summary>
    Sub naplnKombotc(ByRef cmb As ComboBox, ByVal ds As DataSet)
        For Each x As DataRow In ds.Tables(0).Rows
            cmb.Items.Add(x("nazov"))
        Next
    End Sub
    ''' <summary>
    ''' Adds a clsKombo per row, built from pkid and nazov. nastavHodnotuKombo relies on items of
    ''' this kind.
    ''' </summary>
    Sub naplnKombo(ByRef cmb As ComboBox, ByVal ds As DataSet)
        For Each x As DataRow In ds.Tables(0).Rows
            cmb.Items.Add(New clsKombo(x("pkid"), x("nazov")))
        Next
    End Sub
    ''' <summary>
    ''' Selects the first item whose Value, as a string, equals val. If nothing matches, the
    ''' selection is left unchanged; an item that is not a clsKombo makes CType throw.
    ''' </summary>
    Sub nastavHodnotuKombo(ByRef cmb As ComboBox, val As String)
        For i As Integer = 0 To cmb.Items.Count - 1
            If val = CStr(CType(cmb.Items(i), clsKombo).Value) Then
                cmb.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the chosen template into the editor. Only row 0 of the result is read, so an empty
    ''' table throws and the Catch reports it.
    ''' </summary>
    Private Sub cbTypPozvankyID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTypPozvankyID.SelectedIndexChanged
        Try


            If Me.cbTypPozvankyID.SelectedIndex > -1 Then
                Dim pkid As Double
                pkid = cbTypPozvankyID.SelectedValue
                Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
                Dim ds As DataSet = wp1.get_typy_pozvanok(ac, pkid)
                ' CR is stripped and then each LF becomes CRLF, so both "a" & vbLf & "b" and "a" &
                ' vbCrLf & "b" end up as "a" & vbCrLf & "b", which a multiline TextBox shows as a
                ' line break.
                Me.txtSMS.Text = Replace(Replace(ds.Tables(0).Rows(0)("sms"), vbCr, ""), vbLf, vbCrLf)
                Me.txtEmail.Text = Replace(Replace(ds.Tables(0).Rows(0)("email"), vbCr, ""), vbLf, vbCrLf)
                Me.txtDni.Text = ds.Tables(0).Rows(0)("dni")
                ' Picks the hour row whose pkid equals the template's cas value; a value not in
                ' the list leaves no valid match.
                Me.cbHodina.SelectedValue = ds.Tables(0).Rows(0)("cas")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the edited template under the chosen type's id and its display name, together with the
    ''' SMS text, e-mail text, day offset and hour id.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
            Dim pkid As Double
            Dim nazov As String
            Dim sms As String
            Dim email As String
            Dim dni As Double
            Dim cas As Double

            pkid = cbTypPozvankyID.SelectedValue
            nazov = cbTypPozvankyID.Text
            sms = txtSMS.Text
            email = txtEmail.Text
            ' This is an implicit conversion. Non-numeric text throws, and the Catch shows the error
            ' without saving. The Validating handler checks only when focus leaves the box.
            dni = txtDni.Text
            cas = cbHodina.SelectedValue

            ' The second argument is the literal 0 on every call from here.
            wp1.save_pozvanka(ac, 0, pkid, nazov, sms, email, dni, cas)
            MsgBox("Šablóna pre pozvánky bola uložená.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub txtDni_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDni.TextChanged

    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the box until the text is numeric, as judged by IsNumeric.
    ''' </summary>
    Private Sub txtDni_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDni.Validating
        If Not IsNumeric(sender.text) Then
            e.Cancel = True
            MsgBox("Počet dní musí byť číslo!", MsgBoxStyle.Information)
        End If
    End Sub

#End Region

#Region "Pozvanky"
    ''' <summary>
    ''' Fills the invitation fields from the chosen template. The send date becomes today at
    ''' midnight plus the template's dni days, so dni = 3 gives three days from today at 00:00, and
    ''' the hour list is set to the template's cas.
    ''' </summary>
    Private Sub cbTypPozvankyID2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTypPozvankyID2.SelectedIndexChanged
        Try


            If Me.cbTypPozvankyID2.SelectedIndex > -1 Then
                Dim pkid As Double
                pkid = cbTypPozvankyID2.SelectedValue
                Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
                Dim ds As DataSet = wp1.get_typy_pozvanok(ac, pkid)
                Me.txtSMSPozvanka.Text = Replace(Replace(ds.Tables(0).Rows(0)("sms"), vbCr, ""), vbLf, vbCrLf)
                Me.txtEmailPozvanka.Text = Replace(Replace(ds.Tables(0).Rows(0)("email"), vbCr, ""), vbLf, vbCrLf)
                ' DateSerial drops the current time of day, so the date starts at midnight.
                Dim datum As Date = DateSerial(Now.Year, Now.Month, Now.Day)
                Me.DTPDatum.Value = DateAdd(DateInterval.Day, ds.Tables(0).Rows(0)("dni"), datum)

                Me.DTPCas.SelectedValue = ds.Tables(0).Rows(0)("cas")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cbDorucenie_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDorucenie.SelectedIndexChanged
        If cbDorucenie.SelectedIndex > -1 Then
            ' 1 means SMS only, 2 means e-mail only and 3 means both. Any other value leaves both
            ' boxes as they are. The same numbers drive the checks and the payload in
            ' btnSave_Click.
            If cbDorucenie.SelectedValue = 1 Then
                groupBox(gpSMS, True)
                groupBox(gpEmail, False)

            ElseIf cbDorucenie.SelectedValue = 2 Then
                groupBox(gpSMS, False)
                groupBox(gpEmail, True)
            ElseIf cbDorucenie.SelectedValue = 3 Then
                groupBox(gpSMS, True)
                groupBox(gpEmail, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets Enabled on each direct child of the group box and skips any child that throws. The
    ''' group box's own state is not changed.
    ''' </summary>
    Sub groupBox(ByVal gp As Windows.Forms.GroupBox, bStatus As Boolean)
        'SETTING THE DISABLED STATUS
        For Each c As Object In gp.Controls

            Try
                c.enabled = bStatus
            Catch ex As Exception

            End Try

        Next

    End Sub
    ''' <summary>
    ''' Checks the input in a fixed order and stops at the first failure, then queues one
    ''' invitation. The checks depend on the delivery mode: 1 or 3 needs a 12-character phone number
    ''' and SMS text, and 2 or 3 needs an address and an e-mail body.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If cbTypPozvankyID2.SelectedIndex = -1 Then
            MsgBox("Vyberte typ pozvánky!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If cbDorucenie.SelectedIndex = -1 Then
            MsgBox("Vyberte spôsob doručenia pozvánky!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Only the length is checked: exactly 12 characters, whatever they are.
        If (cbDorucenie.SelectedValue = 1 Or cbDorucenie.SelectedValue = 3) And Not Len(txtTC.Text) = 12 Then
            MsgBox("Formát t.č. nie je správny!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        If (cbDorucenie.SelectedValue = 1 Or cbDorucenie.SelectedValue = 3) And txtSMSPozvanka.Text = "" Then
            MsgBox("SMS správa nie je zadaná!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If


        If (cbDorucenie.SelectedValue = 2 Or cbDorucenie.SelectedValue = 3) And txtemailadresa.Text = "" Then
            MsgBox("E-mail nie je zadaný!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If
        If (cbDorucenie.SelectedValue = 2 Or cbDorucenie.SelectedValue = 3) And txtEmailPozvanka.Text = "" Then
            MsgBox("Telo e-mailu nie je zadané!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If


        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pkidTyp As Double
            pkidTyp = cbTypPozvankyID2.SelectedValue
            Dim dorucenie As Double
            dorucenie = cbDorucenie.SelectedValue
            Dim WHEN_DT As Date
            ' Adds DTPCas's value as whole hours to the picked date. From a midnight date, as set
            ' by the template handler, a value of 14 gives 14:00 that day.
            WHEN_DT = DateAdd(DateInterval.Hour, DTPCas.SelectedValue, DTPDatum.Value)
            Dim sms_text As String
            Dim official_id As String
            Dim email_subject As String
            Dim email_body As String
            Dim wp1 As lanbevo_bulk.sms_serviceSoapClient
            ' Fields of a channel that is not selected are sent as empty strings.
            If cbDorucenie.SelectedValue = 1 Or cbDorucenie.SelectedValue = 3 Then

                official_id = Me.txtTC.Text
                sms_text = txtSMSPozvanka.Text
            Else
                official_id = ""
                sms_text = ""
            End If

            If (cbDorucenie.SelectedValue = 2 Or cbDorucenie.SelectedValue = 3) And Not txtemailadresa.Text = "" Then

                ' The e-mail address is passed in the parameter named email_subject.
                email_subject = txtemailadresa.Text
                email_body = Me.txtEmailPozvanka.Text

            Else
                email_subject = ""
                email_body = ""
            End If

            wp1 = New lanbevo_bulk.sms_serviceSoapClient
            wp1.save_pozvanka_calendar(ac, dorucenie, pkidTyp, sms_text, email_body, WHEN_DT, official_id, email_subject)

        Catch ex As Exception
            ' The cursor is reset here because Exit Sub skips the reset after the Try.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
        End Try

        Me.Cursor = Cursors.Default
        MsgBox("Pozvánka bola zaradená do rady.", MsgBoxStyle.Information)

    End Sub

#End Region

#Region "Zoznam notifikácií"


    ''' <summary>
    ''' Reloads the list only when the second tab of TABSMS is active.
    ''' </summary>
    Private Sub TABSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TABSMS.Click
        If TABSMS.SelectedIndex = 1 Then refreshPozvanky()
    End Sub

    ''' <summary>
    ''' Rebuilds grdview from a server search using the sent, unsent, SMS and e-mail filters. An
    ''' unchecked date bound is replaced by a fixed wide one from the code, and an unchecked number
    ''' filter sends "".
    ''' </summary>
    Sub refreshPozvanky()
        Try
            Dim sent As Boolean
            Dim unsent As Boolean
            Dim sms As Boolean
            Dim email As Boolean
            Dim datOD As Date
            Dim datDO As Date
            sent = chckSent.Checked
            unsent = chckUnsent.Checked
            sms = chckSms.Checked
            email = chckEmail.Checked
            If chckOd.Checked Then
                datOD = DTPOd.Value
            Else
                datOD = DateSerial(2000, 1, 1)
            End If
            If chckDo.Checked Then
                datDO = DTPDo.Value
            Else
                datDO = DateSerial(2030, 1, 1)
            End If

            Dim pkid_str As String
            If chckTC.Checked Then pkid_str = Me.txtTC2.Text Else pkid_str = ""

            Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
            Dim ds As DataSet = wp1.search(ac, sent, unsent, sms, email, datOD, datDO, pkid_str)
            'populating the datagrid
            Me.grdview.Rows.Clear()
            For Each r As DataRow In ds.Tables(0).Rows

                ' While AllowUserToAddRows is on, the grid holds a placeholder row; turning it off
                ' again removes that row, so RowCount - 1 is the row just added.
                Me.grdview.AllowUserToAddRows = True
                Me.grdview.Rows.Add()
                Me.grdview.AllowUserToAddRows = False

                'nastavenie hodnot
                Dim rowIndex As Double
                rowIndex = Me.grdview.RowCount - 1
                Me.grdview.Rows(rowIndex).Cells("pkid").Value = r("pkid")

                'telefonne cislo
                If r("telefonne_cislo") <> "" And r("email_adresa") = "" Then
                    Me.grdview.Rows(rowIndex).Cells("phone").Value = r("telefonne_cislo")
                ElseIf r("telefonne_cislo") <> "" And r("email_adresa") <> "" Then
                    Me.grdview.Rows(rowIndex).Cells("phone").Value = r("telefonne_cislo") & " / " & r("email_adresa")
                ElseIf r("telefonne_cislo") = "" And r("email_adresa") <> "" Then
                    Me.grdview.Rows(rowIndex).Cells("phone").Value = r("email_adresa")
                End If


                Me.grdview.Rows(rowIndex).Cells("dt").Value = r("datum")
                Me.grdview.Rows(rowIndex).Cells("OK").Value = r("sent")
                Me.grdview.Rows(rowIndex).Cells("dorucene").Value = r("dorucenka")


                ' The message cell follows the same rule, with LF characters removed so the text
                ' stays on one line.
                If r("sms") <> "" And r("email") = "" Then
                    Me.grdview.Rows(rowIndex).Cells("msg").Value = Replace(r("sms"), vbLf, "")
                ElseIf r("sms") <> "" And r("email") <> "" Then
                    Me.grdview.Rows(rowIndex).Cells("msg").Value = Replace(r("sms") & " / " & r("email"), vbLf, "")
                ElseIf r("sms") = "" And r("email") <> "" Then
                    Me.grdview.Rows(rowIndex).Cells("msg").Value = Replace(r("email"), vbLf, "")
                End If



            Next
            grdview.Update()
            grdview.AutoResizeColumns()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
        End Try

    End Sub
    Private Sub chckTC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chckTC.CheckedChanged
        ' The text box can be edited only while its filter is checked. refreshPozvanky reads the
        ' checkbox, not the box's state.
        If chckTC.Checked Then txtTC2.Enabled = True Else txtTC2.Enabled = False
    End Sub

    Private Sub chckOd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chckOd.CheckedChanged
        If chckOd.Checked Then DTPOd.Enabled = True Else DTPOd.Enabled = False
    End Sub

    Private Sub chckDo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chckDo.CheckedChanged
        If chckDo.Checked Then DTPDo.Enabled = True Else DTPDo.Enabled = False
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        refreshPozvanky()
    End Sub

    Private Sub grdview_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdview.CellContentClick

    End Sub


    Private Sub grdview_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles grdview.UserDeletedRow
    End Sub


    ''' <summary>
    ''' Runs before the grid removes a row. Sent rows, where OK is true, are refused; otherwise the
    ''' user confirms and the server copy is deleted by pkid, and declining cancels the removal.
    ''' </summary>
    Private Sub grdview_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles grdview.UserDeletingRow
        Try

            If e.Row.Cells("OK").Value Then
                MsgBox("Zmazať je možné len neodoslané pozvánky!", MsgBoxStyle.Information)
                e.Cancel = True
                Exit Sub
            End If

            Dim pkid As Double = e.Row.Cells("pkid").Value
            If Not Me.grdview.SelectedRows Is Nothing Then
                If MsgBox("Skutočne chcete označenú pozvánku zmazať?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Dim wp1 As New lanbevo_bulk.sms_serviceSoapClient
                    ' The service call runs before the grid removes the row. An exception here
                    ' cancels the delete, so the row stays, and its message is shown.
                    wp1.delete_pozvanka_calendar(ac, pkid)
                Else
                    ' Cancelling keeps the row in the grid, matching the server, which was not
                    ' called.
                    e.Cancel = True
                End If
            End If

        Catch ex As Exception
            e.Cancel = True
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

End Class
