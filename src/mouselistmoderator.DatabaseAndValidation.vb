' Connects the form to a SQLite database picked by the user and fills its grids with license,
' lookup and mouse data, plus focus-loss checks on numeric entry boxes. BtnLoadDB_Click sets the
' shared DB_Path connection string first, and every loader then reads through ReadDB, which opens
' a fresh connection per query and returns a DataTable. WriteDB does the same for statements that
' return no rows, passing its open connection to ExecuteNonQuery. Loaders bind each table to a
' grid and size columns only when the table has columns, because a failed read yields a
' column-less table. The Check functions return the rows that reference a given genotype, user or
' cumulative criteria record.
Imports System.IO
Imports ClosedXML.Excel
Imports System.Data
Imports System.Data.SQLite
Imports System.Globalization
Imports System.Windows.Forms.ComboBox
Imports System.Runtime.CompilerServices

Partial Public Class mouselistmoderator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read once, when the form instance is created, so a culture change while the form is open is
    ''' not picked up; the motoric score handlers compare it against "," and ".".
    ''' </summary>
    Private decimalSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "SQL Database"
    ''' <summary>
    ''' Opens, uses and disposes its own connection on every call, so callers need no connection
    ''' handling. Any error is shown in a message box instead of thrown, and the table is still
    ''' returned: usually with no columns, which is what the loaders test with Columns.Count = 0.
    ''' </summary>
    Public Function ReadDB(SQLString As String) As DataTable
        Dim resultTable As New DataTable
        Try
            ' DB_Path must already hold a full connection string; BtnLoadDB_Click builds it as
            ' "Data Source=" followed by the chosen file path.
            Using sqlconnection As New SQLiteConnection(DB_Path)
                Using sqlcommand As New SQLiteCommand(SQLString, sqlconnection)

                    ' Set before Open because it controls how the connection string is parsed when
                    ' the connection opens.
                    sqlconnection.ParseViaFramework = True
                    sqlconnection.Open()

                    Using dataAdapter As New SQLiteDataAdapter(sqlcommand)
                        ' Fill infers the DataTable columns from the query result, so the grid
                        ' columns bound later are named after the selected columns.
                        dataAdapter.Fill(resultTable)
                    End Using

                End Using
            End Using

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

        Return resultTable

    End Function
    ''' <summary>
    ''' Expects a connection that the caller has already opened and still owns; the connection is
    ''' left open here so the caller can close it. Errors propagate to the caller, and WriteDB
    ''' catches them.
    ''' </summary>
    Private Sub ExecuteNonQuery(query As String, cn As SQLiteConnection)

        Dim cmd As New SQLiteCommand(query, cn)
        cn.ParseViaFramework = True
        cmd.ExecuteNonQuery()
        cmd.Dispose()

    End Sub
    ''' <summary>
    ''' Splits failures into two stages: if opening fails, the connection is disposed and the method
    ''' returns without running anything. If the statement fails, the error is shown but the code
    ''' still continues to close and dispose the connection.
    ''' </summary>
    Private Sub WriteDB(SQLString As String)

        Dim sqlconnection As SQLiteConnection

        sqlconnection = New SQLiteConnection(DB_Path)
        Try
            sqlconnection.ParseViaFramework = True
            sqlconnection.Open()
        Catch ex As Exception
            sqlconnection.Dispose()
            sqlconnection = Nothing
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Try
            ExecuteNonQuery(SQLString, sqlconnection)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reached after both success and a failed statement, so the connection is released in
        ' either case.
        sqlconnection.Close()
        sqlconnection.Dispose()
        sqlconnection = Nothing

    End Sub
#End Region

#Region "Dataload"
    ''' <summary>
    ''' Column names below must match the license table's columns. Indexing a grid column that does
    ''' not exist returns Nothing, so a schema mismatch would stop this method at that line.
    ''' </summary>
    Private Sub LoadLicenses()

        Dim licenseDT As New DataTable
        licenseDT = ReadDB("Select * from license")
        DGLicense.DataSource = licenseDT
        ' Skips all sizing when ReadDB failed, because the grid then has no columns to look up.
        If licenseDT.Columns.Count = 0 Then Exit Sub
        ' DisplayedCells fits the identifier columns to their visible content, while the criteria
        ' and cumulative columns below are sized to their header text.
        DGLicense.Columns("id").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DGLicense.Columns("licenseNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        DGLicense.Columns("critMotoricScore").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("critWeight").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("critIncontinence").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("critBehavior").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader

        DGLicense.Columns("cumMotoricScoreDay").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumMotoricScore").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumWeightDay").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumWeight").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumIncontinenceDay").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumIncontinence").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumBehaviorDay").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumBehavior").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DGLicense.Columns("cumulative_id").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader


    End Sub
    Private Sub LoadGenotypes()

        Dim genotypesDT As New DataTable
        genotypesDT = ReadDB("Select * from genotype")
        DGGenotypesAll.DataSource = genotypesDT
        ' The same guard as in LoadLicenses; the id column is narrowed only when the read
        ' succeeded.
        If genotypesDT.Columns.Count = 0 Then Exit Sub
        DGGenotypesAll.Columns("id").Width = 30

    End Sub
    Private Sub LoadUsers()

        Dim usersDT As New DataTable
        usersDT = ReadDB("Select * from user")
        DGUsers.DataSource = usersDT
        If usersDT.Columns.Count = 0 Then Exit Sub
        DGUsers.Columns("id").Width = 30

    End Sub

    Private Sub LoadCumulativeCriteria()

        Dim cumulativeCriteriaDT As New DataTable
        cumulativeCriteriaDT = ReadDB("Select * from cumulative")
        DGCumulativeCriteria.DataSource = cumulativeCriteriaDT
        If cumulativeCriteriaDT.Columns.Count = 0 Then Exit Sub
        DGCumulativeCriteria.Columns("id").Width = 30

    End Sub

    Private Sub LoadProcedures()

        Dim proceduresDT As New DataTable
        ' Selects only id and procedure rather than all columns, ordered by id, so the grid shows
        ' exactly these two columns.
        proceduresDT = ReadDB("select procedureType.id, procedureType.procedure from procedureType order by procedureType.id")
        DGProceduresAll.DataSource = proceduresDT
        If proceduresDT.Columns.Count = 0 Then Exit Sub
        DGProceduresAll.Columns("id").Width = 30

    End Sub

    Private Sub LoadAnalgesia()

        Dim analgesiaDT As New DataTable
        analgesiaDT = ReadDB("select * from postsurgeryAnalgesia")
        DGAnalgesiasAll.DataSource = analgesiaDT
        If analgesiaDT.Columns.Count = 0 Then Exit Sub
        DGAnalgesiasAll.Columns("id").Width = 30

    End Sub

    Private Sub LoadAnasthesia()

        Dim anasthesiaDT As New DataTable
        anasthesiaDT = ReadDB("select * from anasthesiaType")
        DGAnasthesiasAll.DataSource = anasthesiaDT
        If anasthesiaDT.Columns.Count = 0 Then Exit Sub
        DGAnasthesiasAll.Columns("id").Width = 30

    End Sub

    Private Sub LoadTermination()

        Dim terminationDT As New DataTable
        terminationDT = ReadDB("SELECT * FROM termination")
        DGTermination.DataSource = terminationDT
        If terminationDT.Columns.Count = 0 Then Exit Sub
        DGTermination.Columns("id").Width = 30

    End Sub

    ''' <summary>
    ''' The inner joins only list mice whose genotype, subproject and license rows all exist. The
    ''' single ON clause on the last join carries all three link conditions. If neither radio button
    ''' is checked, the empty DataTable created here is bound, which clears the grid.
    ''' </summary>
    Private Sub LoadMiceLicense(LicID As Integer)

        Dim miceDT As New DataTable
        If RadioButtonWithoutSignature.Checked Then

            ' The signature IS NULL filter shows unsigned mice; the other branch shows the signed
            ' ones. LicID is inserted into the SQL as a number.
            miceDT = ReadDB("select mouse.signature, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, subproject.subproject, mouse.dateOfDeath, termination.termination from mouse JOIN genotype JOIN subproject JOIN license ON mouse.genotype_id = genotype.id And mouse.subproject_id = subproject.id And subproject.license_id = license.id LEFT JOIN termination ON mouse.termination_id = termination.id WHERE license.id = " & LicID & " AND mouse.signature IS NULL order by subproject.subproject")

        ElseIf RadioButtonWithSignature.Checked Then

            miceDT = ReadDB("select mouse.signature, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, subproject.subproject, mouse.dateOfDeath, termination.termination from mouse JOIN genotype JOIN subproject JOIN license ON mouse.genotype_id = genotype.id And mouse.subproject_id = subproject.id And subproject.license_id = license.id LEFT JOIN termination ON mouse.termination_id = termination.id WHERE license.id = " & LicID & " AND mouse.signature IS NOT NULL order by subproject.subproject")

        End If
        DGMice.DataSource = miceDT

    End Sub

    ''' <summary>
    ''' Same query as LoadMiceLicense with an extra subproject.id condition, so a row must match
    ''' both the license and the subproject to be listed.
    ''' </summary>
    Private Sub LoadMiceSubproject(LicID As Integer, SubID As Integer)

        Dim miceDT As New DataTable
        If RadioButtonWithoutSignature.Checked Then

            ' As in LoadMiceLicense, the LEFT JOIN keeps mice that are not yet terminated.
            miceDT = ReadDB("select mouse.signature, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, subproject.subproject, mouse.dateOfDeath, termination.termination from mouse JOIN genotype JOIN subproject JOIN license ON mouse.genotype_id = genotype.id And mouse.subproject_id = subproject.id And subproject.license_id = license.id LEFT JOIN termination ON mouse.termination_id = termination.id WHERE license.id = " & LicID & " AND subproject.id = " & SubID & " AND mouse.signature IS NULL order by subproject.subproject")

        ElseIf RadioButtonWithSignature.Checked Then

            miceDT = ReadDB("select mouse.signature, mouse.mouseAutoID, mouse.mouseNumber, mouse.experiment, mouse.dateOfBirth, genotype.genotype, subproject.subproject, mouse.dateOfDeath, termination.termination from mouse JOIN genotype JOIN subproject JOIN license ON mouse.genotype_id = genotype.id And mouse.subproject_id = subproject.id And subproject.license_id = license.id LEFT JOIN termination ON mouse.termination_id = termination.id WHERE license.id = " & LicID & " AND subproject.id = " & SubID & " AND mouse.signature IS NOT NULL order by subproject.subproject")

        End If

        DGMice.DataSource = miceDT

    End Sub

    ''' <summary>
    ''' MaxMiceNumber is included so the grid shows each subproject's allowance next to its name.
    ''' </summary>
    Private Sub LoadSubprojects(LicID As Integer)

        Dim subprojectsDT As New DataTable
        subprojectsDT = ReadDB("select subproject.id, subproject.subproject, subproject.MaxMiceNumber from subproject join license on subproject.license_id = license.id where license.id = " & LicID)
        DGSubproject.DataSource = subprojectsDT
        If subprojectsDT.Columns.Count = 0 Then Exit Sub
        DGSubproject.Columns("id").Width = 30

    End Sub

    ''' <summary>
    ''' Adds up MaxMiceNumber over all subprojects of the license, for example 20 + 35 + 10 = 65 for
    ''' three subprojects. With no subprojects, or when the read fails, the loop does not run and 0
    ''' is returned.
    ''' </summary>
    Private Function LoadMaxMiceNumber(LicID As Integer)

        Dim mouseNumberDT As New DataTable
        Dim MaxMiceNumber As Integer = 0

        mouseNumberDT = ReadDB("SELECT subproject.MaxMiceNumber FROM subproject JOIN license ON subproject.license_id = license.id where license.id = " & LicID)

        For i As Integer = 0 To mouseNumberDT.Rows.Count - 1
            ' Each value is converted via its text form, so every MaxMiceNumber in the result must
            ' hold integer text. A NULL becomes an empty string, and Integer.Parse throws on that.
            MaxMiceNumber = MaxMiceNumber + Integer.Parse(mouseNumberDT.Rows(i).ItemArray(0).ToString)
        Next

        Return MaxMiceNumber

    End Function

    ''' <summary>
    ''' Returns one count per mouse row in any subproject of the license. It spans the same
    ''' subprojects as LoadMaxMiceNumber, so the two numbers cover the same scope.
    ''' </summary>
    Private Function LoadUsedMiceNumberLicense(LicID As Integer)

        Dim mouseNumberDT As New DataTable
        mouseNumberDT = ReadDB("SELECT mouse.mouseAutoID FROM mouse JOIN subproject JOIN license ON mouse.subproject_id = subproject.id AND subproject.license_id = license.id where license.id = " & LicID)

        Return mouseNumberDT.Rows.Count

    End Function

    ''' <summary>
    ''' Counts mouse rows for one subproject only; 0 is returned both for an empty subproject and
    ''' for a failed read.
    ''' </summary>
    Private Function LoadUsedMiceNumberSubproject(SubID As Integer)

        Dim mouseNumberS As New DataTable
        mouseNumberS = ReadDB("SELECT mouse.mouseAutoID FROM mouse JOIN subproject ON mouse.subproject_id = subproject.id WHERE subproject.id = " & SubID)

        Return mouseNumberS.Rows.Count

    End Function

    ''' <summary>
    ''' Goes through the proceduresInSubprojects link table, so only procedures assigned to this
    ''' subproject appear.
    ''' </summary>
    Private Sub LoadGivenProcedures(SubID As Integer, SubName As String)

        Dim proceduresDT As New DataTable
        proceduresDT = ReadDB("select procedureType.id, procedureType.procedure from proceduresInSubprojects join subproject join procedureType on proceduresInSubprojects.subproject_id = subproject.id And proceduresInSubprojects.procedure_id = procedureType.id WHERE subproject.id =" & SubID)
        DGProcedure.DataSource = proceduresDT
        ' The subproject name is shown even when the read failed, because it is set before the
        ' column check.
        TxtBShowPSubproject.Text = SubName
        If proceduresDT.Columns.Count = 0 Then Exit Sub
        DGProcedure.Columns("id").Width = 30

    End Sub

    ''' <summary>
    ''' Mirrors LoadGivenProcedures, using the genotypeForSubproject link table and the genotype
    ''' grid.
    ''' </summary>
    Private Sub LoadGivenGenotypes(SubID As Integer, SubName As String)

        Dim genotypesDT As New DataTable
        genotypesDT = ReadDB("select genotype.id, genotype.genotype from genotypeForSubproject join genotype join subproject on genotypeForSubproject.genotype_id = genotype.id And genotypeForSubproject.subproject_id = subproject.id WHERE subproject.id =" & SubID)
        DGGenotype.DataSource = genotypesDT
        TxtBShowGSubproject.Text = SubName
        If genotypesDT.Columns.Count = 0 Then Exit Sub
        DGGenotype.Columns("id").Width = 30

    End Sub

    ''' <summary>
    ''' Returns one row per subproject link that uses the genotype, with the subproject name for
    ''' display. An empty table means no subproject refers to it, or that the read failed.
    ''' </summary>
    Private Function CheckGenotypes(GenID As Integer)

        Dim checkDT As New DataTable
        checkDT = ReadDB("select subproject.subproject, genotypeForSubproject.subproject_id, genotypeForSubproject.genotype_id from genotypeForSubproject join subproject on genotypeForSubproject.subproject_id = subproject.id where genotypeForSubproject.genotype_id = " & GenID)

        Return checkDT

    End Function

    ''' <summary>
    ''' Lists the mice whose user_id points to this user; an empty table means no mouse references
    ''' the user.
    ''' </summary>
    Private Function CheckUsers(UsID As Integer)

        Dim checkDT As New DataTable
        checkDT = ReadDB("select user.id, user.name, mouse.mouseAutoID, mouse.user_id FROM mouse JOIN user ON mouse.user_id = user.id WHERE user.id = " & UsID)

        Return checkDT

    End Function

    ''' <summary>
    ''' Returns the license numbers whose cumulative_id points to this criteria record.
    ''' </summary>
    Private Function CheckCumCrit(CumCritID As Integer)

        Dim checkCumCritDT As New DataTable
        checkCumCritDT = ReadDB("SELECT license.licenseNumber, cumulative.id FROM license JOIN cumulative ON license.cumulative_id = cumulative.id WHERE cumulative.id = " & CumCritID)

        Return checkCumCritDT

    End Function
#End Region

    Private Sub mouselistmoderator_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.CenterToScreen()

    End Sub


    ''' <summary>
    ''' The dialog accepts only files with the .db extension. After a file is chosen, every grid is
    ''' reloaded from it in sequence.
    ''' </summary>
    Private Sub BtnLoadDB_Click(sender As Object, e As EventArgs) Handles BtnLoadDB.Click
        OpenFileDialog1.Title = "Please select a DB file"
        OpenFileDialog1.InitialDirectory = "C:\"
        OpenFileDialog1.Filter = "DB Files|*.db"

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            DB_Path_Input = OpenFileDialog1.FileName
            ' Must run before the loaders below, because each one reads DB_Path through ReadDB.
            DB_Path = "Data Source=" & DB_Path_Input
            ' Each loader calls ReadDB once and handles its own failure, so an unreadable file
            ' produces one message per failing loader, not a single error.
            LoadLicenses()
            LoadGenotypes()
            LoadUsers()
            LoadCumulativeCriteria()
            LoadProcedures()
            LoadAnalgesia()
            LoadAnasthesia()
            LoadTermination()

        End If

    End Sub

    ''' <summary>
    ''' Empty text is accepted and leaves critMotoricScore unchanged. Otherwise TryParse checks the
    ''' text with the current culture before the value is stored.
    ''' </summary>
    Private Sub TxtBCritMotoricScore_LostFocus(sender As Object, e As EventArgs) Handles TxtBCritMotoricScore.LostFocus
        If TxtBCritMotoricScore.Text = "" Then
        ElseIf Double.TryParse(TxtBCritMotoricScore.Text, critMotoricScore) Then
            ' Swaps the other separator for the culture's one in the stored value: with
            ' decimalSeparator "," the text "2.5" is stored as "2,5", and with "." the text "2,5"
            ' becomes "2.5". The text box itself keeps what the user typed.
            If decimalSeparator = "," Then
                critMotoricScore = Replace(TxtBCritMotoricScore.Text, ".", decimalSeparator)
            ElseIf decimalSeparator = "." Then
                critMotoricScore = Replace(TxtBCritMotoricScore.Text, ",", decimalSeparator)
            End If

        Else
            ' On invalid text the box is cleared, so a bad entry does not stay visible after focus
            ' moves on.
            MessageBox.Show("Invalid Input! Numbers (also decimals) only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCritMotoricScore.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same parse-and-normalise steps as the critical motoric score box, writing to
    ''' CumMotoricScore.
    ''' </summary>
    Private Sub TxtBCumMotoricScore_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumMotoricScore.LostFocus
        If TxtBCumMotoricScore.Text = "" Then
        ElseIf Double.TryParse(TxtBCumMotoricScore.Text, CumMotoricScore) Then
            If decimalSeparator = "," Then
                CumMotoricScore = Replace(TxtBCumMotoricScore.Text, ".", decimalSeparator)
            ElseIf decimalSeparator = "." Then
                CumMotoricScore = Replace(TxtBCumMotoricScore.Text, ",", decimalSeparator)
            End If

        Else
            MessageBox.Show("Invalid Input! Numbers (also decimals) only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumMotoricScore.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Only validates: non-numeric text is rejected and cleared, empty text is allowed, and nothing
    ''' is stored here.
    ''' </summary>
    Private Sub TxtBCumMotoricScoreDays_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumMotoricScoreDays.LostFocus
        If TxtBCumMotoricScoreDays.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumMotoricScoreDays.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumMotoricScoreDays.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same parse-and-normalise steps as the other motoric score boxes, writing to
    ''' CumCritMotoricScore.
    ''' </summary>
    Private Sub TxtBCumCritMotoricScore_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumCritMotoricScore.LostFocus
        If TxtBCumCritMotoricScore.Text = "" Then
        ElseIf Double.TryParse(TxtBCumCritMotoricScore.Text, CumCritMotoricScore) Then
            If decimalSeparator = "," Then
                CumCritMotoricScore = Replace(TxtBCumCritMotoricScore.Text, ".", decimalSeparator)
            ElseIf decimalSeparator = "." Then
                CumCritMotoricScore = Replace(TxtBCumCritMotoricScore.Text, ",", decimalSeparator)
            End If

        Else
            MessageBox.Show("Invalid Input! Numbers (also decimals) only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumCritMotoricScore.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Validation only, through VB's IsNumeric; the text stays in the box for later use.
    ''' </summary>
    Private Sub TxtBCritWeight_LostFocus(sender As Object, e As EventArgs) Handles TxtBCritWeight.LostFocus
        If TxtBCritWeight.Text = "" Then
        ElseIf Not IsNumeric(TxtBCritWeight.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCritWeight.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check as the critical weight box; an empty box is left alone.
    ''' </summary>
    Private Sub TxtBCumWeight_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumWeight.LostFocus
        If TxtBCumWeight.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumWeight.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumWeight.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the number of days in the cumulative weight criterion.
    ''' </summary>
    Private Sub TxtBCumWeightDays_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumWeightDays.LostFocus
        If TxtBCumWeightDays.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumWeightDays.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumWeightDays.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the incontinence criterion.
    ''' </summary>
    Private Sub TxtBCritIncontinence_LostFocus(sender As Object, e As EventArgs) Handles TxtBCritIncontinence.LostFocus
        If TxtBCritIncontinence.Text = "" Then
        ElseIf Not IsNumeric(TxtBCritIncontinence.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCritIncontinence.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the cumulative incontinence value.
    ''' </summary>
    Private Sub TxtBCumIncontinence_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumIncontinence.LostFocus
        If TxtBCumIncontinence.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumIncontinence.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumIncontinence.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the incontinence days value.
    ''' </summary>
    Private Sub TxtBCumIncontinenceDays_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumIncontinenceDays.LostFocus
        If TxtBCumIncontinenceDays.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumIncontinenceDays.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumIncontinenceDays.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the behavior criterion.
    ''' </summary>
    Private Sub TxtBCritBehavior_LostFocus(sender As Object, e As EventArgs) Handles TxtBCritBehavior.LostFocus
        If TxtBCritBehavior.Text = "" Then
        ElseIf Not IsNumeric(TxtBCritBehavior.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCritBehavior.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the cumulative behavior value.
    ''' </summary>
    Private Sub TxtBCumBehavior_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumBehavior.LostFocus
        If TxtBCumBehavior.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumBehavior.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumBehavior.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check for the behavior days value.
    ''' </summary>
    Private Sub TxtBCumBehaviorDays_LostFocus(sender As Object, e As EventArgs) Handles TxtBCumBehaviorDays.LostFocus
        If TxtBCumBehaviorDays.Text = "" Then
        ElseIf Not IsNumeric(TxtBCumBehaviorDays.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBCumBehaviorDays.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Validates the subproject mouse limit entry. It accepts whatever IsNumeric accepts, while
    ''' LoadMaxMiceNumber later parses stored values as integers.
    ''' </summary>
    Private Sub TxtBMaxMiceNumber_LostFocus(sender As Object, e As EventArgs) Handles TxtBMaxMiceNumber.LostFocus
        If TxtBMaxMiceNumber.Text = "" Then
        ElseIf Not IsNumeric(TxtBMaxMiceNumber.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBMaxMiceNumber.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Same IsNumeric check; clearing the box on invalid text means a rejected entry never reaches
    ''' later code as text.
    ''' </summary>
    Private Sub TxtBGenMod_LostFocus(sender As Object, e As EventArgs) Handles TxtBGenMod.LostFocus
        If TxtBGenMod.Text = "" Then
        ElseIf Not IsNumeric(TxtBGenMod.Text) Then
            MessageBox.Show("Invalid Input! Numbers only.", "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TxtBGenMod.Clear()
        End If

    End Sub

End Class
