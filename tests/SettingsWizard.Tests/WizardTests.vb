' The settings wizard on a copy of the dmm database: every step's form is the program's own default
' instance, driven through its buttons and boxes.
Public Class WizardTests
    Implements IDisposable

    ''' <summary>
    ''' Each step's values in one row; sqlite3 prints the columns joined by "|" in this order, which
    ''' is the order the expected strings in the tests follow.
    ''' </summary>
    Private Const SetupsRow As String = "SELECT SIMPIN, RedirectNumber, RingsBeforeRedirect, recieveCallsFromAny, RedirectonlytoSkype, redirectSkypeName, SkypeToPhoneDisable FROM Setups"
    ''' <summary>
    ''' The working folder before the test, put back by Dispose because the constructor moves into
    ''' dir.
    ''' </summary>
    Private ReadOnly home As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A new random folder for each test instance, so every test gets its own database file.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Set only by Start; Dispose uses Nothing here to tell a test that never opened the wizard.
    ''' </summary>
    Private steps As Form()

    ' The wizard opens dmm.mdb in the working folder: a new one is made there from the shipped schema.
    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The folder must be current before Query, because sqlite3 is given the relative name
        ' dmm.mdb and creates the database there from the schema script.
        Environment.CurrentDirectory = dir
        Query(".read '" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dmm.sql") & "'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The step forms and the wizard's connection are released only when Start ran.
        If steps IsNot Nothing Then
            For Each f As Form In steps
                f.Dispose()
            Next
            Global.SettingsWizard.Settings.dbCon.Close()
        End If
        ' Leave dir before deleting it together with the database inside.
        Environment.CurrentDirectory = home
        Directory.Delete(dir, True)
    End Sub

    Private Shared ReadOnly Property F As Global.SettingsWizard.My.MyProject.MyForms
        Get
            ' The default instances: each access gives the same form object until that form is
            ' disposed.
            Return Global.SettingsWizard.My.MyProject.Forms
        End Get
    End Property

    Private Sub Start()
        ' The steps in wizard order; Press looks through this array for the form that became
        ' visible.
        steps = New Form() {F.WelcomeForm, F.Step1_PIN_Code, F.Step2_Skipe_to_Phone, F.Step3_Foreward_after, _
            F.Step4_Phone_to_Skype, F.Step5_Add_Numbers_To_recieve_calls, F.Step6_Phone_Divert}
        F.WelcomeForm.Show()
    End Sub

    ' Presses the button, then activates the step form shown instead, as the window manager does:
    ' the steps take their values on Activated, which Mono raises only through a window manager.
    Private Sub Press(ByVal b As Button)
        ' Taken before the click, so a step that stays on after a refused entry is not activated
        ' again. Activating it again would let it reload its values over the error.
        Dim pressed As Form = b.FindForm()
        b.PerformClick()
        For Each s As Form In steps
            If s.Visible AndAlso s IsNot pressed Then
                ' OnActivated is protected, so it is called through reflection to raise the
                ' Activated event.
                GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s, New Object() {EventArgs.Empty})
            End If
        Next
    End Sub

    ' From the start to the phone-to-SIP step, with the PIN the database holds.
    Private Sub ToStep4(ByVal phone As String)
        Start()
        Press(F.WelcomeForm.btnNext)
        Press(F.Step1_PIN_Code.btnNext)
        F.Step2_Skipe_to_Phone.txtRedirectNumber.Text = phone
        Press(F.Step2_Skipe_to_Phone.btnNext)
        ' Step 3 goes on with the number of rings it shows by default.
        Press(F.Step3_Foreward_after.btnNext)
    End Sub

    Private Shared Function Query(ByVal sql As String) As String
        ' The SQL is passed as one double-quoted argument, so it must contain no double quotes.
        ' Statements that print nothing give "".
        Dim p As Process = Process.Start(New ProcessStartInfo("sqlite3", "dmm.mdb """ & sql & """") With _
            {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Standard output is read to its end before WaitForExit, so a full pipe cannot block
        ' sqlite3 while the test waits for it to exit.
        Dim text As String = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
        Return text
    End Function

    ' Runs the action and closes each message box it shows; gives their titles.
    Private Shared Function Boxes(ByVal action As Action) As String
        Dim titles As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        ' A Forms timer ticks only while messages are pumped, as they are while a message box is
        ' modal inside action. Titles are joined by commas in the order the boxes were seen.
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       titles.Add(box.Text)
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return String.Join(",", titles)
    End Function

    <Fact>
    Public Sub FinishSavesWhatTheStepsHold()
        Start()
        Press(F.WelcomeForm.btnNext)
        F.Step1_PIN_Code.txtSIMPIN1.Text = "5678"
        F.Step1_PIN_Code.txtSIMPIN2.Text = "5678"
        Press(F.Step1_PIN_Code.btnNext)
        F.Step2_Skipe_to_Phone.txtRedirectNumber.Text = "+491701234567"
        Press(F.Step2_Skipe_to_Phone.btnNext)
        ' Index 2 is saved as 3 in RingsBeforeRedirect, as the assertion below shows.
        F.Step3_Foreward_after.cbNumberOfRings.SelectedIndex = 2
        Press(F.Step3_Foreward_after.btnNext)
        Press(F.Step4_Phone_to_Skype.btnNext)
        F.Step5_Add_Numbers_To_recieve_calls.txtAddNumber.Text = "030111"
        F.Step5_Add_Numbers_To_recieve_calls.btnAdd.PerformClick()
        Press(F.Step5_Add_Numbers_To_recieve_calls.btnNext)
        F.Step6_Phone_Divert.chbRedirectOnlyTo.Checked = True
        F.Step6_Phone_Divert.txtRedirectSkypeName.Text = "bob"
        Press(F.Step6_Phone_Divert.btnNext)

        ' The expected 1 and bob come from the step 6 check box and name.
        Assert.Equal("5678|+491701234567|3|0|1|bob|0", Query(SetupsRow))
        Assert.Equal("030111", Query("SELECT receiveList FROM receiveLists"))
        ' Finishing disposes the welcome form.
        Assert.True(steps(0).IsDisposed)
    End Sub

    <Fact>
    Public Sub WrongEntriesKeepTheirStep()
        Start()
        Press(F.WelcomeForm.btnNext)
        Dim pin As Global.SettingsWizard.Step1_PIN_Code = F.Step1_PIN_Code
        ' Each entry is the PIN, its confirmation and the message expected: first two PINs that
        ' differ, then a PIN that is too short.
        For Each entry As String() In {New String() {"1234", "1243", "PIN Code is not confirmed!"}, _
                                       New String() {"123", "123", "PIN Code is not valid!"}}
            pin.txtSIMPIN1.Text = entry(0)
            pin.txtSIMPIN2.Text = entry(1)
            Press(pin.btnNext)
            Assert.Equal(entry(2), pin.lblErrorMsg.Text)
            Assert.True(pin.Visible)
        Next
        ' An empty PIN with an empty confirmation lets the wizard go on to step 2.
        pin.txtSIMPIN1.Text = ""
        pin.txtSIMPIN2.Text = ""
        Press(pin.btnNext)
        F.Step2_Skipe_to_Phone.txtRedirectNumber.Text = "0170a123"
        Press(F.Step2_Skipe_to_Phone.btnNext)
        Assert.Equal("Phone number is not valid!", F.Step2_Skipe_to_Phone.lblErrorMsg.Text)
        Assert.True(F.Step2_Skipe_to_Phone.Visible)

        F.Step2_Skipe_to_Phone.txtRedirectNumber.Text = "0170123"
        Press(F.Step2_Skipe_to_Phone.btnNext)
        Press(F.Step3_Foreward_after.btnNext)
        Press(F.Step4_Phone_to_Skype.btnNext)
        Dim list As Global.SettingsWizard.Step5_Add_Numbers_To_recieve_calls = F.Step5_Add_Numbers_To_recieve_calls
        list.txtAddNumber.Text = "12ab"
        list.btnAdd.PerformClick()
        Assert.Equal("Phone number is not valid!", list.lblErrorMsg.Text)
        ' "12ab" was refused and not added. After this delete, Next finds no valid number and
        ' keeps step 5.
        list.lstReceivePhonesList.SelectedIndex = 0
        list.btnDelete.PerformClick()
        Press(list.btnNext)
        Assert.Equal("No valid phone number is entered!", list.lblErrorMsg.Text)
        Assert.True(list.Visible)

        list.txtAddNumber.Text = "030111"
        list.btnAdd.PerformClick()
        Press(list.btnNext)
        Press(F.Step6_Phone_Divert.btnNext)
        ' Step 6 is left with its default choices, and Next refuses them with this message.
        Assert.Equal("Skype name or SkypeOut number to redirect to is not valid!", F.Step6_Phone_Divert.lblErrorMsg.Text)
        Assert.True(F.Step6_Phone_Divert.Visible)
    End Sub

    <Fact>
    Public Sub AnyCallerSkipsTheListStepBothWays()
        ToStep4("0170123")
        ' With any caller accepted, step 5 is skipped going forward and going back.
        F.Step4_Phone_to_Skype.rdRecieveAny.Checked = True
        Press(F.Step4_Phone_to_Skype.btnNext)
        Assert.True(F.Step6_Phone_Divert.Visible)
        Assert.False(F.Step5_Add_Numbers_To_recieve_calls.Visible)
        Press(F.Step6_Phone_Divert.btnBack)
        Assert.True(F.Step4_Phone_to_Skype.Visible)
        Assert.False(F.Step5_Add_Numbers_To_recieve_calls.Visible)

        F.Step4_Phone_to_Skype.rdReceiveOnly.Checked = True
        Press(F.Step4_Phone_to_Skype.btnNext)
        Assert.True(F.Step5_Add_Numbers_To_recieve_calls.Visible)
        Press(F.Step5_Add_Numbers_To_recieve_calls.btnNext)
        ' With receive-only chosen, Back from step 6 returns to step 5 again.
        Press(F.Step6_Phone_Divert.btnBack)
        Assert.True(F.Step5_Add_Numbers_To_recieve_calls.Visible)
    End Sub

    <Fact>
    Public Sub AFailingStatementRollsEveryChangeBack()
        Dim before As String = Query(SetupsRow)
        ' Every insert into receiveLists now aborts, so the wizard's save fails partway.
        Query("CREATE TRIGGER refuse BEFORE INSERT ON receiveLists BEGIN SELECT RAISE(ABORT, 'refused'); END")
        ToStep4("0170123")
        Press(F.Step4_Phone_to_Skype.btnNext)
        Press(F.Step5_Add_Numbers_To_recieve_calls.btnNext)
        F.Step6_Phone_Divert.chbRedirectOnlyTo.Checked = True
        F.Step6_Phone_Divert.txtRedirectSkypeName.Text = "bob"
        ' The user is told, and the wizard stays on its last step.
        Assert.Equal("Error!", Boxes(Sub() Press(F.Step6_Phone_Divert.btnNext)))
        Assert.True(F.Step6_Phone_Divert.Visible)

        ' Nothing of the failed save stays: the Setups row equals the one read before, and the
        ' list keeps only the entry the schema created.
        Assert.Equal(before, Query(SetupsRow))
        Assert.Equal("yourphone", Query("SELECT receiveList FROM receiveLists"))
    End Sub

    <Fact>
    Public Sub TheChosenLanguagesTextsAreLoaded()
        ' A language row with id 2, whose texts are then loaded after switching the current
        ' language to 2.
        Query("INSERT INTO Languages VALUES (2, 'Klingeln', 'Direkt weiterleiten')")
        Start()
        Global.SettingsWizard.Languages.ChangeCurrentLanguage(2)
        Global.SettingsWizard.Languages.LoadLanguage()
        Assert.Equal("Klingeln", Global.SettingsWizard.Languages.lngRings)
    End Sub
End Class
