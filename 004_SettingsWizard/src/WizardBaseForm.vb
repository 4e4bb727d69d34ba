''' <summary>
''' Drives a settings wizard made of seven separate forms, moving between them on Next and Back
''' according to the step number in Settings.myStep, which Back lowers but Next leaves unchanged.
''' Going forward, the visible page's input is checked and an error label is shown on failure;
''' otherwise the value is copied into Settings.setups, the page is hidden and the next one is
''' shown. Step 4 chooses the route: a restricted caller list goes through step 5, while any caller
''' skips to step 6. At step 6 all collected values are written for UserID 1 in one transaction,
''' settings are reloaded, and every wizard form is closed.
''' </summary>
Public Class WizardBaseForm


    ''' <summary>
    ''' Fixes the size at 497 by 340, grown as the buttons (drawn 75 by 27) grew for the font, and
    ''' centres on the screen, not on a parent window.
    ''' </summary>
    Public Sub PlaceForm()
        ' Division here gives a Double and CInt rounds to the nearest whole number, so a button
        ' grown to 90 pixels wide gives 497 * 90 / 75 = 596.4, which becomes 596.
        Me.Width = CInt(497 * btnBack.Width / 75)
        Me.Height = CInt(340 * btnBack.Height / 27)
        Me.CenterToScreen()

    End Sub

   
    ''' <summary>
    ''' Each case validates and saves only the page for the current step, then swaps which form is
    ''' visible; it does not advance Settings.myStep itself.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Select Case Settings.myStep
            Case 0 'welcome
                WelcomeForm.Hide()
                Step1_PIN_Code.lblErrorMsg.Text = ""
                Step1_PIN_Code.Show()

            Case 1 'personal pincode
                ' The confirmation check runs first, so two mismatched entries report "not
                ' confirmed" even when both are also badly formed.
                If Step1_PIN_Code.txtSIMPIN2.Text <> Step1_PIN_Code.txtSIMPIN1.Text Then
                    Step1_PIN_Code.lblErrorMsg.Text = "PIN Code is not confirmed!"
                    Step1_PIN_Code.lblErrorMsg.Visible = True
                Else
                    ' Accepts 4 to 8 digits only. For example, "123" and "12a4" fail, while
                    ' "12345" passes.
                    Dim RegPin As New System.Text.RegularExpressions.Regex("^[0-9]{4,8}$")
                    ' An empty PIN skips the format check, so leaving both boxes blank is accepted
                    ' and an empty SIMPIN is stored.
                    If Not RegPin.IsMatch(Step1_PIN_Code.txtSIMPIN2.Text) And Step1_PIN_Code.txtSIMPIN2.Text <> "" Then
                        Step1_PIN_Code.lblErrorMsg.Text = "PIN Code is not valid!"
                        Step1_PIN_Code.lblErrorMsg.Visible = True
                    Else
                        Step1_PIN_Code.lblErrorMsg.Text = ""
                        Step1_PIN_Code.lblErrorMsg.Visible = False
                        Step1_PIN_Code.Hide()
                        Settings.setups.SIMPIN = Step1_PIN_Code.txtSIMPIN1.Text
                        Step2_Skipe_to_Phone.Show()
                        Step2_Skipe_to_Phone.lblErrorMsg.Text = ""

                    End If
                End If
            Case 2 'redirect from skype to phone
                ' Allows any number of leading plus signs followed by at least one digit. "+4412"
                ' passes, while "44 12" and an empty box fail.
                Dim RegPhone As New System.Text.RegularExpressions.Regex("^[+]*[0-9]+$")
                If Not RegPhone.IsMatch(Step2_Skipe_to_Phone.txtRedirectNumber.Text) Then
                    Step2_Skipe_to_Phone.lblErrorMsg.Text = "Phone number is not valid!"
                    Step2_Skipe_to_Phone.lblErrorMsg.Visible = True
                Else
                    Step2_Skipe_to_Phone.lblErrorMsg.Text = ""
                    Step2_Skipe_to_Phone.lblErrorMsg.Visible = False
                    Step2_Skipe_to_Phone.Hide()
                    Settings.setups.RedirectNumber = Step2_Skipe_to_Phone.txtRedirectNumber.Text
                    Step3_Foreward_after.Show()
                End If
            Case 3 'call foreward number of rings
                Step3_Foreward_after.Hide()
                ' Stores a count starting at 1 from the zero-based list position. If nothing is
                ' selected, SelectedIndex is -1 and 0 is stored.
                Settings.setups.RingsBeforeRedirect = Step3_Foreward_after.cbNumberOfRings.SelectedIndex + 1
                Step4_Phone_to_Skype.Show()
            Case 4 'phone to skype settings
                If Step4_Phone_to_Skype.rdRecieveAny.Checked = False Then
                    Step4_Phone_to_Skype.Hide()
                    Settings.setups.recieveCallsFromAny = False

                    Step5_Add_Numbers_To_recieve_calls.Show()
                Else
                    Step4_Phone_to_Skype.Hide()
                    Settings.setups.recieveCallsFromAny = True
                    Step6_Phone_Divert.btnNext.Text = "Finish"
                    Step6_Phone_Divert.Show()
                End If
                ' This runs on both branches, so step 5 opens with no message left over from a
                ' previous visit.
                Step5_Add_Numbers_To_recieve_calls.lblErrorMsg.Text = ""
            Case 5 ' numbers in recieveList and where to export the found call
                ' This tests the list already held in Settings.setups, not a text box, and this
                ' handler never fills that list. An empty list keeps the wizard on step 5.
                If Settings.setups.receiveList.Count = 0 Then
                    Step5_Add_Numbers_To_recieve_calls.lblErrorMsg.Text = "No valid phone number is entered!"
                    Step5_Add_Numbers_To_recieve_calls.lblErrorMsg.Visible = True
                Else
                    Step5_Add_Numbers_To_recieve_calls.Hide()
                    Step6_Phone_Divert.btnNext.Text = "Finish"
                    Step6_Phone_Divert.Show()
                    Step6_Phone_Divert.lblErrorMsg.Text = ""

                End If
            Case 6 'recieve from lists from skype number here

                ' Both values are stored before the check, so they stay in Settings.setups even
                ' when the name is rejected.
                Settings.setups.redirectSkypeName = Step6_Phone_Divert.txtRedirectSkypeName.Text
                Settings.setups.RedirectonlytoSkype = Step6_Phone_Divert.chbRedirectOnlyTo.Checked
                If Settings.setups.redirectSkypeName = "" Then
                    Step6_Phone_Divert.lblErrorMsg.Text = "Skype name or SkypeOut number to redirect to is not valid!"
                    Step6_Phone_Divert.lblErrorMsg.Visible = True
                Else

                    Dim myCommand As New OleDb.OleDbCommand
                    myCommand.Connection = Settings.dbCon
                    Dim myTrans As OleDb.OleDbTransaction
                    Dim SQL_String As String
                    Dim i As Integer

                    ' BeginTransaction needs Settings.dbCon to be open already. Every statement
                    ' below is bound to this transaction, so a failure part-way can undo all of
                    ' them.
                    myTrans = Settings.dbCon.BeginTransaction()
                    myCommand.Transaction = myTrans

                    ' OleDb binds "?" markers by position and ignores the parameter names, so the
                    ' four AddWithValue calls must stay in the same order as the columns here.
                    SQL_String = "UPDATE Setups SET  SIMPIN = ? ,RedirectNumber = ? ,redirectSkypeName = ? ,RingsBeforeRedirect = ? WHERE UserID=1"
                    myCommand.Parameters.AddWithValue("@SIMPIN", Settings.setups.SIMPIN.ToString)
                    myCommand.Parameters.AddWithValue("@RedirectNumber", Settings.setups.RedirectNumber.ToString)
                    myCommand.Parameters.AddWithValue("@redirectSkypeName", Settings.setups.redirectSkypeName.ToString)
                    myCommand.Parameters.AddWithValue("@RingsBeforeRedirect", Settings.setups.RingsBeforeRedirect.ToString)
                    Try
                        'save changes in the database
                        myCommand.CommandText = SQL_String
                        myCommand.ExecuteNonQuery()
                        ' The statements that follow have no markers, so the four values are
                        ' cleared before them.
                        myCommand.Parameters.Clear()
                        If Settings.setups.recieveCallsFromAny = False Then
                            SQL_String = "UPDATE Setups SET recieveCallsFromAny =  false WHERE UserID=1"
                        Else
                            SQL_String = "UPDATE Setups SET recieveCallsFromAny = true WHERE UserID=1"
                        End If
                        myCommand.CommandText = SQL_String
                        myCommand.ExecuteNonQuery()


                        ' SkypeToPhoneDisable is only ever cleared here. With an empty redirect
                        ' number the column keeps whatever value it already held.
                        If Not Settings.setups.RedirectNumber.ToString = "" Then
                            SQL_String = "UPDATE Setups SET SkypeToPhoneDisable =  false WHERE UserID=1"
                            myCommand.CommandText = SQL_String
                            myCommand.ExecuteNonQuery()
                        End If
                        If Settings.setups.RedirectonlytoSkype = True Then
                            SQL_String = "UPDATE Setups SET RedirectOnlyToSkype = true WHERE UserID=1"
                        Else
                            SQL_String = "UPDATE Setups SET RedirectOnlyToSkype = false WHERE UserID=1"
                        End If
                        myCommand.CommandText = SQL_String
                        myCommand.ExecuteNonQuery()

                        'remove everything in the db that belongs to this person (sort of clearing the inputfrom)
                        SQL_String = "Delete * from  ReceiveLists WHERE UserID=1"
                        myCommand.CommandText = SQL_String
                        myCommand.ExecuteNonQuery()

                        'add all items in list to its db on this person
                        For i = 0 To Settings.setups.receiveList.Count - 1
                            SQL_String = "INSERT INTO receiveLists ([UserID], [receiveList]) VALUES (1,?)"
                            myCommand.Parameters.Clear()
                            myCommand.Parameters.AddWithValue("@receiveList", Settings.setups.receiveList(i))
                            myCommand.CommandText = SQL_String
                            myCommand.ExecuteNonQuery()
                        Next
                        myTrans.Commit()
                    Catch ex As Exception
                        ' Rollback undoes every UPDATE, DELETE and INSERT run since
                        ' BeginTransaction, so the tables keep their earlier contents.
                        myTrans.Rollback()
                        ' The user is told, and the wizard stays on this step.
                        MessageBox.Show("Error Saving Settings: " + ex.Message, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' This reload runs once the save was committed.
                    Settings.LoadSetups()

                    ' All pages are closed once the save has been committed and settings reloaded.
                    ' Any later change to the step forms' layout must keep this set in line with
                    ' the forms shown above.
                    WelcomeForm.Close()
                    Step1_PIN_Code.Close()
                    Step2_Skipe_to_Phone.Close()
                    Step3_Foreward_after.Close()
                    Step4_Phone_to_Skype.Close()
                    Step5_Add_Numbers_To_recieve_calls.Close()

                    Step6_Phone_Divert.Close()
                    Me.Dispose()
                End If

        End Select
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The floor at 0 means pressing Back on the welcome page leaves the step at 0 and simply
        ' shows the welcome form again.
        Settings.myStep = Settings.myStep - 1
        If Settings.myStep < 0 Then Settings.myStep = 0
        Select Case Settings.myStep
            Case 0 'welcome

                Step1_PIN_Code.Hide()
                WelcomeForm.Show()


            Case 1 'personal pincode
                Step2_Skipe_to_Phone.Hide()
                Step1_PIN_Code.Show()
            Case 2 'redirect from skype to phone
                Step3_Foreward_after.Hide()
                Step2_Skipe_to_Phone.Show()
            Case 3 'call foreward number of rings
                Step4_Phone_to_Skype.Hide()
                Step3_Foreward_after.Show()
            Case 4 'phone to skype settings
                Step5_Add_Numbers_To_recieve_calls.Hide()
                Step4_Phone_to_Skype.Show()
            Case 5 ' numbers in recieveList and where to export the found call
                Step6_Phone_Divert.Hide()
                ' When any caller is accepted, step 5 was skipped on the way forward, so this
                ' returns to the step 4 form even though myStep is now 5.
                If Not Step4_Phone_to_Skype.rdRecieveAny.Checked Then
                    Step5_Add_Numbers_To_recieve_calls.Show()
                Else
                    Step4_Phone_to_Skype.Show()
                End If

            ' Reached only when myStep was 7 before the decrement. The wizard form closes instead
            ' of switching pages.
            Case 6 'recieve from lists from skype number here
                Me.Close()
        End Select
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Application.Exit ends the whole application and closes every open form, not just the
        ' wizard pages.
        System.Windows.Forms.Application.Exit()

    End Sub

    Private Sub btnClose_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles btnClose.ControlRemoved

    End Sub
End Class
