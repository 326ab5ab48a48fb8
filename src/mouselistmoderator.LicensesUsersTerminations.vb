' Keeps four lookup tables in the SQLite database from this form: licenses with their single and
' cumulative scoring thresholds, users, termination descriptions and cumulative criteria. Each
' table uses the same round trip. A mouse-down on a grid row caches that row's values in form
' fields ending in Ram. A context-menu Edit copies them into the text boxes and swaps the New
' button for the Edit button, the Edit button writes an UPDATE, and a context-menu Delete asks for
' confirmation before a DELETE. Every write goes through WriteDB as a SQL string with typed text
' passed through SqlText, followed by the matching Load routine so the grid shows the new table
' state. The Ram fields are shared by these handlers, so the grid click must come before the menu
' or button that reads them.
Imports System.Data
Imports System.Data.SQLite
Imports ClosedXML.Excel
Imports System.Reflection.Emit

Partial Public Class mouselistmoderator
    Inherits Form

    ''' <summary>
    ''' Adds a license only when all thirteen boxes have text. The checks are nested in form order,
    ''' so only the first empty box is reported and nothing is written until the last check passes.
    ''' </summary>
    Private Sub BtnNewLicense_Click(sender As Object, e As EventArgs) Handles BtnNewLicense.Click

        ' Comparing a String with Nothing through = treats Nothing as an empty string, so this is
        ' true for a blank box; text made only of spaces still passes.
        If TxtBLicenseName.Text = Nothing Then

            MsgBox("Enter a New license name.")

        Else
            If TxtBCritMotoricScore.Text = Nothing Then

                MsgBox("Fill in the crit motoric score field!")

            Else
                If TxtBCritWeight.Text = Nothing Then

                    MsgBox("Fill in the crit weight field!")

                Else
                    If TxtBCritIncontinence.Text = Nothing Then

                        MsgBox("Fill in the crit incontinence field!")

                    Else
                        If TxtBCritBehavior.Text = Nothing Then

                            MsgBox("Fill in the crit behavior field!")

                        Else
                            If TxtBCumMotoricScore.Text = Nothing Then

                                MsgBox("Fill in the cumulative motoric score criteria field!")

                            Else
                                If TxtBCumMotoricScoreDays.Text = Nothing Then

                                    MsgBox("Fill in the cumulative motoric score days field!")

                                Else
                                    If TxtBCumWeight.Text = Nothing Then

                                        MsgBox("Fill in the cumulative weight criteria field!")

                                    Else
                                        If TxtBCumWeightDays.Text = Nothing Then

                                            MsgBox("Fill in the cumulative weight days field!")
                                        Else
                                            If TxtBCumIncontinence.Text = Nothing Then

                                                MsgBox("Fill in the cumulative Incontinence criteria field!")

                                            Else
                                                If TxtBCumIncontinenceDays.Text = Nothing Then

                                                    MsgBox("Fill in the cumulative Incontinence days field!")
                                                Else
                                                    If TxtBCumBehavior.Text = Nothing Then

                                                        MsgBox("Fill in the cumulative behavior criteria field!")

                                                    Else
                                                        If TxtBCumBehaviorDays.Text = Nothing Then

                                                            MsgBox("Fill in the cumulative behavior days field!")
                                                        Else

                                                            ' The value list must stay in the same order as the
                                                            ' column list, where each cumulative day count comes
                                                            ' before its criterion. Both motor scores are taken
                                                            ' from the critMotoricScore and CumMotoricScore
                                                            ' fields, not from their boxes. SQLite's replace
                                                            ' turns a decimal comma into a point, so 2,5 is
                                                            ' stored as 2.5; the other values go in as quoted
                                                            ' text.
                                                            WriteDB("insert into license (licenseNumber, critMotoricScore, critWeight, critIncontinence, critBehavior, cumMotoricScoreDay, " _
                                                                    & " CumMotoricScore, cumWeightDay, cumWeight, cumIncontinenceDay, cumIncontinence, cumBehaviorDay, cumBehavior) values " _
                                                                    & " ('" & SqlText(TxtBLicenseName.Text) & "', replace('" & SqlText(critMotoricScore) & "', ',' , '.') , '" & SqlText(TxtBCritWeight.Text) & "' , '" & SqlText(TxtBCritIncontinence.Text) &
                                                                    "' , '" & SqlText(TxtBCritBehavior.Text) & "' , '" & SqlText(TxtBCumMotoricScoreDays.Text) & "', replace('" & SqlText(CumMotoricScore) & "', ',' , '.') , '" & SqlText(TxtBCumWeightDays.Text) & "' , '" & SqlText(TxtBCumWeight.Text) &
                                                                    "' , '" & SqlText(TxtBCumIncontinenceDays.Text) & "' , '" & SqlText(TxtBCumIncontinence.Text) &
                                                                    "' , '" & SqlText(TxtBCumBehaviorDays.Text) & "' , '" & SqlText(TxtBCumBehavior.Text) & "')")
                                                            TxtBLicenseName.Clear()
                                                            TxtBCritMotoricScore.Clear()
                                                            TxtBCritWeight.Clear()
                                                            TxtBCritIncontinence.Clear()
                                                            TxtBCritBehavior.Clear()
                                                            TxtBCumMotoricScore.Clear()
                                                            TxtBCumMotoricScoreDays.Clear()
                                                            TxtBCumWeight.Clear()
                                                            TxtBCumWeightDays.Clear()
                                                            TxtBCumIncontinence.Clear()
                                                            TxtBCumIncontinenceDays.Clear()
                                                            TxtBCumBehavior.Clear()
                                                            TxtBCumBehaviorDays.Clear()
                                                            ' The two motor score fields are reset along with
                                                            ' the boxes, so a later insert or update cannot pick
                                                            ' up the values just saved.
                                                            critMotoricScore = Nothing
                                                            CumMotoricScore = Nothing
                                                            ' Reloads the grid so the new row and its id can be
                                                            ' selected.
                                                            LoadLicenses()

                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Right and left buttons do different work. A right-click on a data row caches every license
    ''' column for the edit and delete menu items. A left-click either sorts from a header or
    ''' selects a license for the subproject and mouse-count views. Other buttons do nothing.
    ''' </summary>
    Private Sub DGLicense_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGLicense.CellMouseDown

        If e.Button = MouseButtons.Right Then

            If e.RowIndex >= 0 Then

                ' Moving the current cell makes CurrentRow the clicked row, which the reads below
                ' rely on, since a right-click does not change the selection by itself.
                DGLicense.CurrentCell = DGLicense(e.ColumnIndex, e.RowIndex)

                With DGLicense

                    If e.RowIndex >= 0 Then

                        Dim index = DGLicense.CurrentRow.Index
                        Try
                            ' A cell whose Value is DBNull gives an empty string, but a Value of
                            ' Nothing throws. The catch only shows the message: fields already
                            ' read keep their new values, while the rest keep those of the earlier
                            ' row.
                            LicenseIDRam = DGLicense.Rows(index).Cells("id").Value.ToString
                            LicenseNumberRam = DGLicense.Rows(index).Cells("licenseNumber").Value.ToString
                            CritMotoricScoreRam = DGLicense.Rows(index).Cells("critMotoricScore").Value.ToString
                            CritWeightRam = DGLicense.Rows(index).Cells("critWeight").Value.ToString
                            CritIncontinenceRam = DGLicense.Rows(index).Cells("critIncontinence").Value.ToString
                            CritBehaviorRam = DGLicense.Rows(index).Cells("critBehavior").Value.ToString

                            ' The chosen license appears in the report box as soon as it is
                            ' cached.
                            TxtBReportChosenLicense.Text = LicenseNumberRam
                            CumMotoricScoreDaysRam = DGLicense.Rows(index).Cells("cumMotoricScoreDay").Value.ToString
                            CumMotoricScoreRam = DGLicense.Rows(index).Cells("cumMotoricScore").Value.ToString
                            CumWeightDaysRam = DGLicense.Rows(index).Cells("cumWeightDay").Value.ToString
                            CumWeightRam = DGLicense.Rows(index).Cells("cumWeight").Value.ToString
                            CumIncontinenceDaysRam = DGLicense.Rows(index).Cells("cumIncontinenceDay").Value.ToString
                            CumIncontinenceRam = DGLicense.Rows(index).Cells("cumIncontinence").Value.ToString
                            CumBehaviorDaysRam = DGLicense.Rows(index).Cells("cumBehaviorDay").Value.ToString
                            CumBehaviorRam = DGLicense.Rows(index).Cells("cumBehavior").Value.ToString
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End With

            End If

        End If

        If e.Button = MouseButtons.Left Then

            ' RowIndex is -1 on the column header, so a left-click there turns on automatic
            ' sorting for that column instead of selecting a row.
            If e.RowIndex < 0 Then

                DGLicense.Columns(e.ColumnIndex).SortMode = DataGridViewColumnSortMode.Automatic

            Else
                DGLicense.CurrentCell = DGLicense(e.ColumnIndex, e.RowIndex)
                With DGLicense
                    If e.RowIndex >= 0 Then
                        Dim index = DGLicense.CurrentRow.Index

                        ' Only the id and number are cached here, and without a Try, so the
                        ' criteria fields still hold whatever the last right-click stored.
                        LicenseNumberRam = DGLicense.Rows(index).Cells("licenseNumber").Value.ToString
                        LicenseIDRam = DGLicense.Rows(index).Cells("id").Value.ToString
                        TxtBReportChosenLicense.Text = LicenseNumberRam


                    End If
                End With

                ' LicenseIDRam drives the three loads that follow, which fill the subproject list
                ' and the maximum and used mouse counts for this license.
                LoadSubprojects(LicenseIDRam)
                Dim maxMiceInLicense As Integer = LoadMaxMiceNumber(LicenseIDRam)
                ' The Integer becomes the box's text through implicit conversion.
                TxtBMaxMiceNumbLic.Text = maxMiceInLicense

                Dim UsedMiceNumberLicense As Integer = LoadUsedMiceNumberLicense(LicenseIDRam)
                TxtBUsedMice.Text = UsedMiceNumberLicense
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs after a right-click has cached a row. It fills the boxes for editing and disables New
    ''' until BtnEditLicense_Click finishes.
    ''' </summary>
    Private Sub CMSLicenseEdit_Click(sender As Object, e As EventArgs) Handles CMSLicenseEdit.Click

        BtnEditLicense.Enabled = True
        BtnNewLicense.Enabled = False

        TxtBLicenseName.Text = LicenseNumberRam
        TxtBCritMotoricScore.Text = CritMotoricScoreRam
        ' The UPDATE reads the motor score from this field, not from the box, so the field must be
        ' filled here as well; the same holds for CumMotoricScore below.
        critMotoricScore = TxtBCritMotoricScore.Text
        TxtBCritWeight.Text = CritWeightRam
        TxtBCritIncontinence.Text = CritIncontinenceRam
        TxtBCritBehavior.Text = CritBehaviorRam
        TxtBCumMotoricScoreDays.Text = CumMotoricScoreDaysRam
        TxtBCumMotoricScore.Text = CumMotoricScoreRam
        CumMotoricScore = TxtBCumMotoricScore.Text
        TxtBCumWeightDays.Text = CumWeightDaysRam
        TxtBCumWeight.Text = CumWeightRam
        TxtBCumIncontinenceDays.Text = CumIncontinenceDaysRam
        TxtBCumIncontinence.Text = CumIncontinenceRam
        TxtBCumBehaviorDays.Text = CumBehaviorDaysRam
        TxtBCumBehavior.Text = CumBehaviorRam
        ' The UPDATE's WHERE clause reads this copy, which a later click on another row leaves as
        ' it is.
        EditLicenseIDRam = LicenseIDRam
        ' The cached values are cleared once they are in the boxes; LicenseIDRam itself is not
        ' cleared here.
        LicenseNumberRam = Nothing
        CritMotoricScoreRam = Nothing
        CritWeightRam = Nothing
        CritIncontinenceRam = Nothing
        CritBehaviorRam = Nothing
        CumMotoricScoreDaysRam = Nothing
        CumMotoricScoreRam = Nothing
        CumWeightDaysRam = Nothing
        CumWeightRam = Nothing
        CumIncontinenceDaysRam = Nothing
        CumIncontinenceRam = Nothing
        CumBehaviorDaysRam = Nothing
        CumBehaviorRam = Nothing

    End Sub

    ''' <summary>
    ''' Runs the same thirteen nested checks as BtnNewLicense_Click, in the same order, so a box
    ''' emptied during editing stops the update with the matching message.
    ''' </summary>
    Private Sub BtnEditLicense_Click(sender As Object, e As EventArgs) Handles BtnEditLicense.Click

        If TxtBLicenseName.Text = Nothing Then

            MsgBox("Enter a new license name.")

        Else

            If TxtBCritMotoricScore.Text = Nothing Then

                MsgBox("Fill in the crit motoric score field!")

            Else

                If TxtBCritWeight.Text = Nothing Then

                    MsgBox("Fill in the crit weight field!")

                Else

                    If TxtBCritIncontinence.Text = Nothing Then

                        MsgBox("Fill in the crit incontinence field!")

                    Else

                        If TxtBCritBehavior.Text = Nothing Then

                            MsgBox("Fill in the crit behavior field!")

                        Else

                            If TxtBCumMotoricScore.Text = Nothing Then

                                MsgBox("Fill in the cumulative motoric score criteria field!")

                            Else

                                If TxtBCumMotoricScoreDays.Text = Nothing Then

                                    MsgBox("Fill in the cumulative motoric score days field!")

                                Else

                                    If TxtBCumWeight.Text = Nothing Then

                                        MsgBox("Fill in the cumulative weight criteria field!")

                                    Else

                                        If TxtBCumWeightDays.Text = Nothing Then

                                            MsgBox("Fill in the cumulative weight days field!")

                                        Else

                                            If TxtBCumIncontinence.Text = Nothing Then

                                                MsgBox("Fill in the cumulative Incontinence criteria field!")

                                            Else

                                                If TxtBCumIncontinenceDays.Text = Nothing Then

                                                    MsgBox("Fill in the cumulative Incontinence days field!")

                                                Else

                                                    If TxtBCumBehavior.Text = Nothing Then

                                                        MsgBox("Fill in the cumulative behavior criteria field!")

                                                    Else

                                                        If TxtBCumBehaviorDays.Text = Nothing Then

                                                            MsgBox("Fill in the cumulative behavior days field!")

                                                        Else

                                                            ' Every field is rewritten for the row in
                                                            ' EditLicenseIDRam, which is set by a
                                                            ' right-click and the edit menu first. The motor
                                                            ' scores get the same comma-to-point conversion as
                                                            ' on insert.
                                                            WriteDB("UPDATE license SET licenseNumber='" & SqlText(TxtBLicenseName.Text) & "', critMotoricScore = replace('" & SqlText(critMotoricScore) & "', ',' , '.') ," _
                                                                    & " critWeight='" & SqlText(TxtBCritWeight.Text) & "', critIncontinence='" & SqlText(TxtBCritIncontinence.Text) & "', critBehavior='" & SqlText(TxtBCritBehavior.Text) _
                                                                    & "', cumMotoricScoreDay='" & SqlText(TxtBCumMotoricScoreDays.Text) & "', cumMotoricScore = replace('" & SqlText(CumMotoricScore) & "', ',' , '.') ," _
                                                                    & " cumWeightDay='" & SqlText(TxtBCumWeightDays.Text) & "', cumWeight='" & SqlText(TxtBCumWeight.Text) _
                                                                    & "', cumIncontinenceDay='" & SqlText(TxtBCumIncontinenceDays.Text) & "', cumIncontinence='" & SqlText(TxtBCumIncontinence.Text) _
                                                                    & "', cumBehaviorDay='" & SqlText(TxtBCumBehaviorDays.Text) & "', cumBehavior='" & SqlText(TxtBCumBehavior.Text) _
                                                                    & "' WHERE license.id='" & EditLicenseIDRam & "'")
                                                            ' After the update the form returns to adding mode:
                                                            ' the boxes and motor score fields are cleared, the
                                                            ' selected id is dropped and New is enabled again.
                                                            TxtBLicenseName.Clear()
                                                            TxtBCritMotoricScore.Clear()
                                                            TxtBCritWeight.Clear()
                                                            TxtBCritIncontinence.Clear()
                                                            TxtBCritBehavior.Clear()
                                                            TxtBCumMotoricScoreDays.Clear()
                                                            TxtBCumMotoricScore.Clear()
                                                            TxtBCumWeightDays.Clear()
                                                            TxtBCumWeight.Clear()
                                                            TxtBCumIncontinenceDays.Clear()
                                                            TxtBCumIncontinence.Clear()
                                                            TxtBCumBehaviorDays.Clear()
                                                            TxtBCumBehavior.Clear()
                                                            critMotoricScore = Nothing
                                                            CumMotoricScore = Nothing
                                                            LicenseIDRam = Nothing
                                                            BtnEditLicense.Enabled = False
                                                            BtnNewLicense.Enabled = True
                                                            ' The grid is reloaded after clearing so the edited
                                                            ' row shows its new values; a new click is needed
                                                            ' before another edit or delete.
                                                            LoadLicenses()
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the license cached by the last grid click, but only after a Yes; the prompt names it
    ''' from LicenseNumberRam.
    ''' </summary>
    Private Sub CMSLicenseDelete_Click(sender As Object, e As EventArgs) Handles CMSLicenseDelete.Click

        If MsgBox("Are you sure you want to delete the license: " & LicenseNumberRam & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Please confirm") = vbYes Then

            ' The id is concatenated without quotes, so it must be the numeric text read from the
            ' id cell.
            WriteDB("DELETE FROM license WHERE license.id= " & LicenseIDRam)
            ' The grid is reloaded before the cached fields are cleared.
            LoadLicenses()
            ' Both branches clear the id, number and single criteria caches, so a second delete
            ' needs a new click. The cumulative caches are left until the next right-click
            ' overwrites them.
            LicenseIDRam = Nothing
            LicenseNumberRam = Nothing
            CritMotoricScoreRam = Nothing
            CritWeightRam = Nothing
            CritIncontinenceRam = Nothing
            CritBehaviorRam = Nothing

        Else
            LicenseIDRam = Nothing
            LicenseNumberRam = Nothing
            CritMotoricScoreRam = Nothing
            CritWeightRam = Nothing
            CritIncontinenceRam = Nothing
            CritBehaviorRam = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Adds a user from the single name box; an empty box gets a message and nothing is written.
    ''' </summary>
    Private Sub BtnNewUser_Click(sender As Object, e As EventArgs) Handles BtnNewUser.Click

        If TxtBUser.Text = Nothing Then

            MsgBox("Enter a user name.")

        Else

            WriteDB("insert into user (name) values ('" & SqlText(TxtBUser.Text) & "')")
            LoadUsers()
            TxtBUser.Clear()

        End If

    End Sub

    ''' <summary>
    ''' Any mouse button on a data row caches the user's id and name and shows the name in the
    ''' report box. The menu items and the report therefore work on the last row touched.
    ''' </summary>
    Private Sub DGUsers_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGUsers.CellMouseDown

        If e.RowIndex >= 0 Then

            DGUsers.CurrentCell = DGUsers(e.ColumnIndex, e.RowIndex)

            With DGUsers

                If e.RowIndex >= 0 Then

                    Dim index = DGUsers.CurrentRow.Index

                    Try
                        ' As with licenses, a Value of Nothing throws and the catch only shows the
                        ' message, leaving the previous id or name in place.
                        UserIDRam = DGUsers.Rows(index).Cells("id").Value.ToString
                        UserRam = DGUsers.Rows(index).Cells("name").Value.ToString
                        TxtBReportChosenUser.Text = UserRam


                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' UserRam is cleared and UserIDRam copied for the UPDATE's WHERE clause.
    ''' </summary>
    Private Sub CMSUserEdit_Click(sender As Object, e As EventArgs) Handles CMSUserEdit.Click

        BtnEditUser.Enabled = True
        BtnNewUser.Enabled = False
        TxtBUser.Text = UserRam
        EditUserIDRam = UserIDRam
        UserRam = Nothing

    End Sub

    ''' <summary>
    ''' Updates the row in EditUserIDRam, copied when the edit menu was chosen.
    ''' </summary>
    Private Sub BtnEditUser_Click(sender As Object, e As EventArgs) Handles BtnEditUser.Click

        If TxtBUser.Text = Nothing Then

            MsgBox("Enter a new user name.")

        Else

            ' Only the name changes, and the WHERE clause takes EditUserIDRam without quotes. The
            ' cached UserIDRam is not cleared here.
            WriteDB("UPDATE user SET name = '" & SqlText(TxtBUser.Text) & "' WHERE user.id = " & EditUserIDRam)
            TxtBUser.Clear()
            BtnEditUser.Enabled = False
            BtnNewUser.Enabled = True
            LoadUsers()

        End If

    End Sub

    ''' <summary>
    ''' A user still linked to mice is not deleted. CheckUsers is queried for rows of this user
    ''' first, and the delete runs only when it returns none.
    ''' </summary>
    Private Sub CMSUserDelete_Click(sender As Object, e As EventArgs) Handles CMSUserDelete.Click


        Dim CheckUsersDT As New DataTable

        If MsgBox("Are you sure you want to delete the user: " & UserRam & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Please confirm") = vbYes Then

            CheckUsersDT = CheckUsers(UserIDRam)

            If CheckUsersDT.Rows.Count > 0 Then

                ' Only the first linked row is named, through its third column. Exit Sub then
                ' leaves the cached id and name set, so the delete can be tried again once the
                ' mouse is removed.
                MsgBox("This user has already assigned the following mouse (AutoID):" & CheckUsersDT.Rows(0).Item(2).ToString & Environment.NewLine & "Please remove the mouse first.")
                Exit Sub

            End If

            ' Reached only when CheckUsers found no rows for the id.
            WriteDB("DELETE FROM user WHERE user.id= " & UserIDRam)
            LoadUsers()
            UserIDRam = Nothing
            UserRam = Nothing

        Else

            UserIDRam = Nothing
            UserRam = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Adds a termination description from one box after checking that it has text.
    ''' </summary>
    Private Sub BtnNewTermination_Click(sender As Object, e As EventArgs) Handles BtnNewTermination.Click

        If TxtBTermination.Text = Nothing Then

            MsgBox("Enter a termination description.")

        Else

            WriteDB("INSERT INTO termination (termination) values ('" & SqlText(TxtBTermination.Text) & "')")
            LoadTermination()
            TxtBTermination.Clear()

        End If

    End Sub

    ''' <summary>
    ''' Caches the clicked termination's id and text for the edit and delete menu items; unlike
    ''' users and licenses, nothing is shown in a report box.
    ''' </summary>
    Private Sub DGTermination_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGTermination.CellMouseDown

        If e.RowIndex >= 0 Then

            DGTermination.CurrentCell = DGTermination(e.ColumnIndex, e.RowIndex)

            With DGTermination

                If e.RowIndex >= 0 Then

                    Dim index = DGTermination.CurrentRow.Index
                    Try
                        TerminationIDRam = DGTermination.Rows(index).Cells("id").Value.ToString
                        TerminationRam = DGTermination.Rows(index).Cells("termination").Value.ToString

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' No separate edit id is copied here. The UPDATE therefore targets whatever TerminationIDRam
    ''' holds when the Edit button is pressed, and a later grid click changes that value.
    ''' </summary>
    Private Sub CMSTerminationEdit_Click(sender As Object, e As EventArgs) Handles CMSTerminationEdit.Click

        BtnEditTermination.Enabled = True
        BtnNewTermination.Enabled = False
        TxtBTermination.Text = TerminationRam
        TerminationRam = Nothing

    End Sub

    Private Sub BtnEditTermination_Click(sender As Object, e As EventArgs) Handles BtnEditTermination.Click

        If TxtBTermination.Text = Nothing Then

            MsgBox("Enter a termination description.")

        Else

            ' TerminationIDRam goes into the WHERE clause without quotes and is not cleared
            ' afterwards.
            WriteDB("UPDATE termination SET termination = '" & SqlText(TxtBTermination.Text) & "' WHERE termination.id = " & TerminationIDRam)
            TxtBTermination.Clear()
            BtnEditTermination.Enabled = False
            BtnNewTermination.Enabled = True
            LoadTermination()

        End If

    End Sub

    Private Sub CMSTerminationDelete_Click(sender As Object, e As EventArgs) Handles CMSTerminationDelete.Click


        ' The prompt names the description cached by the last click; both answers clear the id and
        ' the text.
        If MsgBox("Are you sure you want to delete the termination: " & TerminationRam & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Please confirm") = vbYes Then

            WriteDB("DELETE FROM termination WHERE termination.id = " & TerminationIDRam)
            LoadTermination()
            TerminationIDRam = Nothing
            TerminationRam = Nothing

        Else

            TerminationIDRam = Nothing
            TerminationRam = Nothing


        End If

    End Sub

    ''' <summary>
    ''' Adds a cumulative criteria row. Each of the four boxes must have text, and the messages ask
    ''' for 0 where no criterion applies, so a blank is never stored as a value.
    ''' </summary>
    Private Sub BtnNewCriteria_Click(sender As Object, e As EventArgs) Handles BtnNewCriteria.Click

        If TxtBCumCritMotoricScore.Text = Nothing Then

            MsgBox("Enter a cumulative criteria for motoric score (if not specified, please enter 0).")

        Else

            If TxtBCumCritWeight.Text = Nothing Then

                MsgBox("Enter a cumulative criteria for weight (if not specified, please enter 0).")

            Else

                If TxtBCumCritIncontinence.Text = Nothing Then

                    MsgBox("Enter a cumulative criteria for incontinence (if not specified, please enter 0).")

                Else

                    If TxtBCumCritBehavior.Text = Nothing Then

                        MsgBox("Enter a cumulative criteria for behavior (if not specified, please enter 0).")

                    Else

                        ' The motor score comes from the CumCritMotoricScore field with a comma
                        ' turned into a point, as for licenses, while weight, incontinence and
                        ' behavior are quoted box text. That field is not reset after the insert.
                        WriteDB("insert into cumulative (motoricScore, weight, incontinence, behavior) values (replace('" & SqlText(CumCritMotoricScore) & "', ',' , '.') ,'" & SqlText(TxtBCumCritWeight.Text) & "','" & SqlText(TxtBCumCritIncontinence.Text) & "','" & SqlText(TxtBCumCritBehavior.Text) & "')")
                        LoadCumulativeCriteria()
                        TxtBCumCritMotoricScore.Clear()
                        TxtBCumCritWeight.Clear()
                        TxtBCumCritIncontinence.Clear()
                        TxtBCumCritBehavior.Clear()

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so that typed text stays inside its SQL string literal: it's
    ''' becomes it''s, which SQLite reads back as it's. No other character is changed.
    ''' </summary>
    Private Function SqlText(value As String) As String

        Return Replace(value, "'", "''")

    End Function

End Class
