''' <summary>
''' Runs the program's startup and shutdown, schema upgrades, check printing and check posting, plus
''' the helpers its forms call. Initialize_Program checks the licence and trial, opens the shared
''' Jet connection CN, shows the logon and then adds missing columns. After that, forms use
''' BindFields, ListPartnerships, StoreForm and RecallForm. PostChecks moves pre-checks into Checks
''' and adds them to each investor's year-to-date totals inside one transaction on CN, with Enlist
''' putting the adapter commands onto it. GetCheckPos loads the check print positions into module
''' fields that SampleCheck draws from, and Close_Program closes CN last.
''' </summary>
Public Module Main
    ''' <summary>
    ''' Set by CheckRegistration at startup. True when no valid activated serial is found, which
    ''' sends startup through the trial countdown.
    ''' </summary>
    Public DEMO As Boolean
    ''' <summary>
    ''' Filled by CheckRegistration from the registry. It holds the default "nonreg" when nothing
    ''' has been stored.
    ''' </summary>
    Public serialnumber As String
    Public PubID As String = "YOUR_PUBLISHER_ID"
    Public ActID As String = "YOUR_ACTIVATION_ID"
    Public PubKey As String = "YOUR_PUBLISHER_KEY"
    Public AffID As String = ""
    Public EsID As String = "YOUR_ESELLERATE_ID"
    ''' <summary>
    ''' Opened by Initialize_Program and closed by Close_Program. Adapters built elsewhere from its
    ''' ConnectionString get their own connections, unless Enlist moves their commands onto CN for a
    ''' transaction.
    ''' </summary>
    Public CN As OleDb.OleDbConnection
    Public ProgramHelp As New HelpProvider()
    ''' <summary>
    ''' The Data Source clause of the connection string, built in Initialize_Program and written to
    ''' the registry by Close_Program.
    ''' </summary>
    Public dbSource As String
    ''' <summary>
    ''' Uses the startup folder, unless its path contains "workfiles" in any letter case; in that
    ''' case a fixed install folder is used instead.
    ''' </summary>
    Public aPath As String = IIf(InStr(LCase(Application.StartupPath), "workfiles") = 0, Application.StartupPath, "c:\program files\dorlelia\investor")
    ''' <summary>
    ''' Read right after the trial dialog closes. When True, Initialize_Program returns before the
    ''' database is opened.
    ''' </summary>
    Public TrialCancel As Boolean = False

    ''' <summary>
    ''' Working print positions, filled from the Control row by GetCheckPos and read by SampleCheck.
    ''' </summary>
    Public posForX, posDateX, posPayeeX, posAmountX, posAlphaX, posAddressX, posMemoX As Single
    Public posForY, posDateY, posPayeeY, posAmountY, posAlphaY, posAddressY, posMemoY As Single
    ''' <summary>
    ''' Default positions written into the Control row only when the position columns are first
    ''' added.
    ''' </summary>
    Public dForX As Single = 5.0F
    Public dDateX As Single = 695.0F
    Public dPayeeX As Single = 60.0F
    Public dAmountX As Single = 630.0F
    Public dAlphaX As Single = 20.0F
    Public dAddressX As Single = 20.0F
    Public dMemoX As Single = 20.0F
    Public dForY As Single = 57.0F
    Public dDateY As Single = 85.5F
    Public dPayeeY As Single = 133.0F
    Public dAmountY As Single = 135.85F
    Public dAlphaY As Single = 156.75F
    Public dAddressY As Single = 190.0F
    Public dMemoY As Single = 285.0F


    ''' <summary>
    ''' Each upgrade block below runs in its own Try, so a block that fails is skipped and the next
    ''' one still runs. An ALTER that adds an existing column throws, which makes the data seeding
    ''' that follows it in the same block run only on the run that adds the column.
    ''' </summary>
    Sub Initialize_Program()
        DEMO = CheckRegistration()

        If DEMO Then
            Dim d As Date
            ' 01/01/1900 is the default for a date that was never saved. It is replaced by today,
            ' so the first run starts the trial.
            d = CDate(GetSetting("DORLELIA", "Investor", "TrialDate2", "01/01/1900"))
            If d.Date = CDate("01/01/1900") Then
                d = Now.Date
            End If
            ' Days left in a 30-day trial. For example, a trial started 10 days ago gives 30 - 10
            ' = 20, and one started 35 days ago gives -5.
            Dim Wks As Integer = DateDiff(DateInterval.Day, Now.Date, DateAdd(DateInterval.Day, 30.0, d.Date))
            Dim Trl As New frmTrial
            Trl.lblDays.Text = Wks.ToString
            Trl.ShowDialog()
            ' Saving the date on every run keeps the first run's date, because a stored date is
            ' read back unchanged.
            SaveSetting("DORLELIA", "Investor", "TrialDate2", d.Date)
            Trl.Dispose()
            If TrialCancel Then Exit Sub
        End If
        Dim Frm As New frmLogon

        Try
            dbSource = "Data Source=""" & aPath & "\Investor.mdb" & """"
            ' The Jet provider opens the .mdb in the install folder in shared mode.
            CN = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;" & dbSource & ";Mode=Share Deny None")
            CN.Open()
            ' The logon form is shown only after CN is open.
            Frm.ShowDialog()
        Catch MBCEX As Exception
            MsgBox(MBCEX.Message)
            ' Application.Exit does not leave this Sub. The upgrade blocks below still run, each
            ' inside its own Try.
            Application.Exit()
        End Try

        'Update to 1.7
        Try
            Dim Cmd As New OleDb.OleDbCommand
            Dim Da As OleDb.OleDbDataAdapter
            Dim Ds As DataSet
            Dim Dr As DataRow
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            ' Throws when the column already exists, so the zeroing below runs only once.
            Cmd.CommandText = "ALTER TABLE Investors ADD DistPriorYear currency"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Investors ADD WithPriorYear currency"
            Cmd.ExecuteNonQuery()

            ' The adapter opens its own connection from the connection string instead of using CN.
            Da = New OleDb.OleDbDataAdapter("SELECT * FROM Investors", CN.ConnectionString)
            Ds = New DataSet("Investors")
            Dim Cm As New OleDb.OleDbCommandBuilder(Da)
            ' Brackets quote column names such as Key and Name in the generated SQL.
            Cm.QuotePrefix = "["
            Cm.QuoteSuffix = "]"
            Da.UpdateCommand = Cm.GetUpdateCommand
            ' Sets both new prior-year totals to 0 on every investor row, and writes only when the
            ' table has rows.
            If Da.Fill(Ds, "Investors") > 0 Then
                For Each Dr In Ds.Tables("Investors").Rows
                    Dr.Item("DistPriorYear") = 0 'YTD
                    Dr.Item("WithPriorYear") = 0 'WithYtd
                Next
                Da.Update(Ds, "Investors")
                Ds = Nothing : Da = Nothing : Dr = Nothing
            End If
        Catch
        End Try

        'Update to v1.7 Add UserID && pwd to Control Table
        Try
            Dim Cmd As New OleDb.OleDbCommand
            Dim Da As OleDb.OleDbDataAdapter
            Dim Ds As DataSet
            Dim Dr As DataRow
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            ' Fails when the column exists, so the default login below is seeded only on the run
            ' that adds these columns.
            Cmd.CommandText = "ALTER TABLE Control ADD UserName varchar(18)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD Passwrd varchar(18)"
            Cmd.ExecuteNonQuery()

            Da = New OleDb.OleDbDataAdapter("SELECT * FROM Control", CN.ConnectionString)
            Ds = New DataSet("Control")
            Dim Cm As New OleDb.OleDbCommandBuilder(Da)
            Cm.QuotePrefix = "["
            Cm.QuoteSuffix = "]"
            ' Updates the first Control row when there is one; otherwise a new row is prepared and
            ' the builder's insert command is used.
            If Da.Fill(Ds, "Control") > 0 Then
                Da.UpdateCommand = Cm.GetUpdateCommand
                Dr = Ds.Tables("Control").Rows(0)
            Else
                Da.InsertCommand = Cm.GetInsertCommand
                Dr = Ds.Tables("Control").NewRow
            End If
            Dr.Item("UserName") = "user"
            Dr.Item("Passwrd") = "DEFAULT_PASSWORD"
            Da.Update(Ds, "Control")
        Catch
            ' The step fails where it was made before; the later upgrade blocks still run, in
            ' version order.
        End Try

        'Update to v1.75 and 1.74
        Try
            Dim Cmd As New OleDb.OleDbCommand
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            ' Withholding columns for checks, pre-checks and investors. The investor columns are
            ' NOT NULL with a default of 0, and the UPDATE then zeroes them.
            Cmd.CommandText = "ALTER TABLE Checks ADD Withholding currency"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE PreChecks ADD Withholding currency"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Investors ADD Withholding currency NOT NULL DEFAULT 0.0"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Investors ADD WithYTD currency NOT NULL DEFAULT 0.0"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "UPDATE Investors SET Withholding = 0, WithYTD = 0"
            Cmd.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim Cmd As New OleDb.OleDbCommand
            Dim Da As OleDb.OleDbDataAdapter
            Dim Ds As DataSet
            Dim Dr As DataRow
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            ' Adds the fourteen check position columns. If any of them exists already, the block
            ' stops and the defaults are not rewritten.
            Cmd.CommandText = "ALTER TABLE Control ADD posForX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posForY double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posDateX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posDateY double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posPayeeX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posPayeeY double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posAmountX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posAmountY double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posAlphaX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posAlphaY double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posAddressX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posAddressY double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posMemoX double"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Control ADD posMemoY double"
            Cmd.ExecuteNonQuery()

            Da = New OleDb.OleDbDataAdapter("SELECT * FROM Control", CN.ConnectionString)
            Ds = New DataSet("Control")
            Dim Cm As New OleDb.OleDbCommandBuilder(Da)
            Cm.QuotePrefix = "["
            Cm.QuoteSuffix = "]"
            If Da.Fill(Ds, "Control") > 0 Then
                Da.UpdateCommand = Cm.GetUpdateCommand
                Dr = Ds.Tables("Control").Rows(0)
            Else
                Da.InsertCommand = Cm.GetInsertCommand
                Dr = Ds.Tables("Control").NewRow
            End If
            ' Seeds the positions from the module defaults, so GetCheckPos has values to load.
            Dr.Item("posForX") = dForX
            Dr.Item("posDateX") = dDateX
            Dr.Item("posPayeeX") = dPayeeX
            Dr.Item("posMemoX") = dMemoX
            Dr.Item("posAmountX") = dAmountX
            Dr.Item("posAlphaX") = dAlphaX
            Dr.Item("posAddressX") = dAddressX
            Dr.Item("posForY") = dForY
            Dr.Item("posDateY") = dDateY
            Dr.Item("posPayeeY") = dPayeeY
            Dr.Item("posMemoY") = dMemoY
            Dr.Item("posAmountY") = dAmountY
            Dr.Item("posAlphaY") = dAlphaY
            Dr.Item("posAddressY") = dAddressY
            Da.Update(Ds, "Control")
        Catch
        End Try

        Try
            Dim Cmd As New OleDb.OleDbCommand
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            ' Widens the Name column in PreChecks and Checks to 85 characters.
            Cmd.CommandText = "ALTER TABLE PreChecks ALTER COLUMN Name varchar(85)"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "ALTER TABLE Checks ALTER COLUMN Name varchar(85)"
            Cmd.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim Cmd As New OleDb.OleDbCommand
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            ' Adds the investor Payee column; it throws when the column exists.
            Cmd.CommandText = "ALTER TABLE Investors ADD COLUMN Payee varchar(85)"
            Cmd.ExecuteNonQuery()
        Catch
        End Try

        Try
            Dim Cmd As New OleDb.OleDbCommand
            Dim Da As OleDb.OleDbDataAdapter
            Dim Ds As DataSet
            Dim Dr As DataRow
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text
            Cmd.CommandText = "ALTER TABLE Investors ALTER COLUMN DisplayName varchar(85)"
            ' If this alteration throws, Initialize_Program returns here, and the LastUpdate block
            ' below is not reached.
            Try
                Cmd.ExecuteNonQuery()
            Catch exExists As Exception
                Exit Sub
            End Try

            Da = New OleDb.OleDbDataAdapter("SELECT * FROM Investors", CN.ConnectionString)
            Ds = New DataSet("Investors")
            Da.Fill(Ds, "Investors")
            Dim Cm As New OleDb.OleDbCommandBuilder(Da)
            Cm.QuotePrefix = "["
            Cm.QuoteSuffix = "]"
            Da.UpdateCommand = Cm.GetUpdateCommand
            For Each Dr In Ds.Tables("Investors").Rows
                ' The value's type name is compared to spot database nulls. Only rows with no
                ' Payee are filled.
                If Dr.Item("Payee").GetType.ToString = "System.DBNull" Then
                    ' Trimmed first and last names joined by one space; for example " Ann " and
                    ' "Lee" give "Ann Lee".
                    Dr.Item("Payee") = Trim(Dr.Item("FirstName")) & " " & Trim(Dr.Item("LastName"))
                End If
            Next
            Da.Update(Ds, "Investors")
            Ds.Dispose() : Da.Dispose()
        Catch exG As Exception
            MsgBox(exG.Message)
        End Try

        Try
            Dim Cmd As New OleDb.OleDbCommand
            Cmd.Connection = CN
            Cmd.CommandType = CommandType.Text

            ' The LastUpdate column serves as a one-time marker. When adding it fails because it
            ' exists, the method returns and the display names are not rebuilt again.
            Cmd.CommandText = "ALTER TABLE Control ADD COLUMN LastUpdate integer"
            Try
                Cmd.ExecuteNonQuery()
            Catch exExists As Exception
                Exit Sub
            End Try

            Dim Da As OleDb.OleDbDataAdapter
            Dim Ds As DataSet
            Dim Dr As DataRow

            Da = New OleDb.OleDbDataAdapter("SELECT * FROM Investors", CN.ConnectionString)
            Ds = New DataSet("Investors")
            Da.Fill(Ds, "Investors")
            Dim Cm As New OleDb.OleDbCommandBuilder(Da)
            Cm.QuotePrefix = "["
            Cm.QuoteSuffix = "]"
            Da.UpdateCommand = Cm.GetUpdateCommand
            For Each Dr In Ds.Tables("Investors").Rows
                ' Rebuilds every investor's DisplayName in the GetDisplayName format.
                Dr.Item("DisplayName") = GetDisplayName(Dr.Item("PartnershipID"), Dr.Item("TIN"), Dr.Item("Sequence"), Dr.Item("FirstName"), Dr.Item("LastName"))
            Next
            Da.Update(Ds, "Investors")
        Catch exO As OleDb.OleDbException
            'Ignore
        Catch exG As Exception
            MsgBox(exG.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Errors are swallowed. If CN was never created, the exception skips the registry save too.
    ''' </summary>
    Sub Close_Program()
        Try
            CN.Close() 'dont reopen db
            ' Stores the Data Source clause under Investor/Options/DefaultDataBase.
            SaveSetting("Investor", "Options", "DefaultDataBase", dbSource)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first Control row into the pos* fields. When the table is empty it shows a message
    ''' and leaves the fields as they were.
    ''' </summary>
    Sub GetCheckPos()
        Dim DA As New OleDb.OleDbDataAdapter("SELECT * FROM Control", CN.ConnectionString)
        Dim DS As New DataSet("Control")
        Dim DR As DataRow
        If DA.Fill(DS, "Control") = 0 Then
            MsgBox("Error loading check postions.")
            Exit Sub
        Else
            DR = DS.Tables("Control").Rows(0)
            ' CInt rounds each stored double to a whole number before it becomes a Single, with
            ' halves going to the even number. For example, 85.5 becomes 86 and 135.85 becomes
            ' 136.
            posForX = CInt(DR.Item("posForX"))
            posForY = CInt(DR.Item("posForY"))
            posDateX = CInt(DR.Item("posDateX"))
            posDateY = CInt(DR.Item("posDateY"))
            posPayeeX = CInt(DR.Item("posPayeeX"))
            posPayeeY = CInt(DR.Item("posPayeeY"))
            posAmountX = CInt(DR.Item("posAmountX"))
            posAmountY = CInt(DR.Item("posAmountY"))
            posAlphaX = CInt(DR.Item("posAlphaX"))
            posAlphaY = CInt(DR.Item("posAlphaY"))
            posAddressX = CInt(DR.Item("posAddressX"))
            posAddressY = CInt(DR.Item("posAddressY"))
            posMemoX = CInt(DR.Item("posMemoX"))
            posMemoY = CInt(DR.Item("posMemoY"))
            DS.Dispose() : DA.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' PrintPage handler for a test page. It draws three sample checks at the stored positions, so
    ''' the position settings can be checked on paper.
    ''' </summary>
    Sub SampleCheck(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim fn As System.Drawing.Font
        Dim fn2 As System.Drawing.Font
        Dim i, ys As Integer
        Dim sinc As Single
        Dim sAlpha As String
        fn = New Font("Times New Roman", 12)
        ' Line height in pixels for the 12-point font. Every vertical step below is a multiple of
        ' it.
        ys = fn.Height 'Height of the line.
        fn2 = New Font("Times New Roman", 10)
        sinc = 0
        ' Reloads the positions before every page, so newly saved settings show up at once.
        GetCheckPos()
        For i = 1 To 3

            sAlpha = "VOID - One Million and 00/100"
            e.Graphics.DrawString("FOR-", fn, Brushes.Black, posForX, sinc * ys + posForY)
            e.Graphics.DrawString("Name of Partner", fn, Brushes.Black, posForX, sinc * ys + posForY + ys)

            e.Graphics.DrawString(CStr(Now.Date), fn, Brushes.Black, posDateX, sinc * ys + posDateY)
            e.Graphics.DrawString("Name of Payee", fn2, Brushes.Black, posPayeeX, sinc * ys + posPayeeY)
            e.Graphics.DrawString(Format(1000000.0, "**###,###,##0.00"), fn, Brushes.Black, posAmountX, sinc * ys + posAmountY)
            e.Graphics.DrawString(sAlpha, fn, Brushes.Black, posAlphaX, sinc * ys + posAlphaY)
            ' The name and three address lines sit one line height apart, starting at posAddressY.
            e.Graphics.DrawString("Investor Name", fn, Brushes.Black, posAddressX, posAddressY + sinc * ys)
            e.Graphics.DrawString("Investor Address", fn, Brushes.Black, posAddressX, ys + posAddressY + sinc * ys)
            e.Graphics.DrawString("Investor Address", fn, Brushes.Black, posAddressX, 2 * ys + posAddressY + sinc * ys)
            e.Graphics.DrawString("Investor Address", fn, Brushes.Black, posAddressX, 3 * ys + posAddressY + sinc * ys)
            e.Graphics.DrawString("Check Memo", fn, Brushes.Black, posMemoX, sinc * ys + posMemoY)
            ' Each later check moves down 18.45 line heights. The third check is drawn 36.9 line
            ' heights below the first.
            sinc = sinc + 18.45
        Next
        fn.Dispose() : fn2.Dispose()
        ' Always a single page.
        e.HasMorePages = False
    End Sub


    ''' <summary>
    ''' Binds each top-level control with a non-blank Tag to the column named by that Tag in table
    ''' tbl of ds. CheckBoxes bind Checked, ComboBoxes bind SelectedValue, DateTimePickers bind
    ''' Value and anything else binds Text. The return value is never set, so callers get 0.
    ''' </summary>
    Function BindFields(ByVal frm As Form, ByVal ds As DataSet, ByVal tbl As String) As Integer
        For Each ctl As Control In frm.Controls
            If Trim(ctl.Tag) <> "" Then
                Dim sType As String
                Try
                    sType = LCase(ctl.GetType.ToString)
                    Select Case sType
                        Case "system.windows.forms.checkbox"
                            ' The binding path is "table.column"; for example, tbl "Investors"
                            ' with Tag "Payee" binds Investors.Payee.
                            ctl.DataBindings.Add("Checked", ds, Trim(tbl) & "." & ctl.Tag)
                        Case "system.windows.forms.combobox"
                            ctl.DataBindings.Add("SelectedValue", ds, Trim(tbl) & "." & ctl.Tag)
                        Case "system.windows.forms.datetimepicker"
                            Try
                                ctl.DataBindings.Add("Value", ds, Trim(tbl) & "." & ctl.Tag)
                                With CType(ctl, DateTimePicker)
                                    .Format = DateTimePickerFormat.Short
                                    Try
                                        ' 01/01/1900 marks "no date". Such a picker is shown with
                                        ' its box unchecked, and the value of the first row
                                        ' decides this.
                                        Dim d As Date = CDate(ds.Tables(tbl).Rows(0).Item(CStr(.Tag)))
                                        If d.Date = DateSerial(1900, 1, 1) Then
                                            .ShowCheckBox = False
                                            .Checked = False
                                            .ShowCheckBox = True
                                        End If
                                    Catch
                                    End Try
                                End With
                            Catch exDtmNull As Exception
                                ' Binding throws when the value cannot be bound, for example a
                                ' null date. The first row then gets the 01/01/1900 marker, the
                                ' binding is tried again and the picker shows unchecked.
                                With CType(ctl, DateTimePicker)
                                    .Format = DateTimePickerFormat.Short
                                    ds.Tables(tbl).Rows(0).Item(CStr(.Tag)) = DateSerial(1900, 1, 1).Date
                                    ctl.DataBindings.Add("Value", ds, Trim(tbl) & "." & ctl.Tag)
                                    .ShowCheckBox = False
                                    .Checked = False
                                    .ShowCheckBox = True
                                End With
                            End Try
                        Case "system.windows.forms.groupbox"
                            ' Only one level of group box is bound, and child controls with a
                            ' blank Tag are not bound either.
                            For Each ctlT As Control In ctl.Controls
                                If Trim(ctlT.Tag) = "" Then Continue For
                                sType = LCase(ctlT.GetType.ToString)
                                Select Case sType
                                    Case "system.windows.forms.checkbox"
                                        ctlT.DataBindings.Add("Checked", ds, Trim(tbl) & "." & ctlT.Tag)
                                    Case "system.windows.forms.combobox"
                                        ctlT.DataBindings.Add("SelectedValue", ds, Trim(tbl) & "." & ctlT.Tag)
                                    Case "system.windows.forms.datetimepicker"
                                        ctlT.DataBindings.Add("Value", ds, Trim(tbl) & "." & ctlT.Tag)
                                    Case Else
                                        ctlT.DataBindings.Add("Text", ds, Trim(tbl) & "." & ctlT.Tag)
                                End Select
                            Next
                        Case Else
                            ctl.DataBindings.Add("Text", ds, Trim(tbl) & "." & ctl.Tag)
                    End Select
                Catch exBinder As Exception
                    ' A control that fails to bind is reported with its form name and Tag, and the
                    ' loop goes on to the next control.
                    MsgBox("Error while binding: " & exBinder.Message & vbCrLf & frm.Name & "-" & ctl.Tag)
                End Try
            End If
        Next
    End Function

    ''' <summary>
    ''' Gives every column of a new row a default by type: False for Boolean, the current date and
    ''' time for DateTime, "" for String and "0" for all others. The DataRow converts "0" to the
    ''' column's type.
    ''' </summary>
    Sub Initialize_newrow(ByVal dr As DataRow, ByVal dt As DataTable)
        Dim a, i As Integer
        Dim c As String
        a = 0
        For i = a To dt.Columns.Count - 1
            c = LCase(dt.Columns.Item(i).DataType.ToString)
            If c = "system.boolean" Then
                dr.Item(i) = False
            ElseIf c = "system.datetime" Then 'Current Date
                dr.Item(i) = Now
            ElseIf c = "system.string" Then 'blank field
                dr.Item(i) = ""
            Else 'zero field
                dr.Item(i) = "0"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves each investor's year-to-date distribution and withholding totals into the prior-year
    ''' columns and zeroes the year-to-date ones, in one statement over all rows.
    ''' </summary>
    Sub CloseYear()
        Try
            Dim c As New OleDb.OleDbCommand
            c.CommandType = CommandType.Text
            c.Connection = CN
            c.CommandText = "UPDATE Investors SET DistPriorYear = DistYTD, WithPriorYear = WithYTD, DistYTD = 0, WithYTD = 0"
            c.ExecuteNonQuery()
        Catch exG As Exception
            MsgBox("Error while closing year: " & exG.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Add True posts a check and False reverses it. Reversing 100 with 10 withheld lowers DistYTD
    ''' by 100 and WithYTD by 10. An unknown id changes nothing. Given a transaction on CN, the
    ''' investor is read and written within it.
    ''' </summary>
    Sub UpdateYTD(ByVal id As Long, ByVal amount As Decimal, ByVal wth As Decimal, ByVal Add As Boolean, Optional ByVal tran As OleDb.OleDbTransaction = Nothing)
        Dim YDa As OleDb.OleDbDataAdapter
        Dim YDs As DataSet
        Dim YCm As OleDb.OleDbCommandBuilder

        ' Id is a Long, so it is put into the SQL as a plain number.
        YDa = New OleDb.OleDbDataAdapter("SELECT * from Investors WHERE Key = " & id, CN.ConnectionString)
        ' Enlisting before Fill makes the read run on CN inside the caller's transaction.
        Enlist(tran, YDa.SelectCommand)
        YDs = New DataSet("Investors")
        YDa.Fill(YDs, "Investors")
        YCm = New OleDb.OleDbCommandBuilder(YDa)
        YCm.QuotePrefix = "["
        YCm.QuoteSuffix = "]"
        YDa.UpdateCommand = YCm.GetUpdateCommand
        ' The update command is generated first and then enlisted, so the write joins the same
        ' transaction as the read.
        Enlist(tran, YDa.UpdateCommand)
        If YDs.Tables("Investors").Rows.Count > 0 Then
            'Removes the commision the check
            With YDs.Tables("Investors").Rows(0)
                ' With Add False the amounts are negated. Posting 100 and then reversing 100
                ' brings DistYTD back to its old value.
                .Item("DistYTD") += CDec(IIf(Add, amount, -amount))
            End With
            'Removes thew witholding from the check (if any)
            With YDs.Tables("Investors").Rows(0)
                .Item("WithYTD") += CDec(IIf(Add, wth, -wth))
            End With
            YDa.Update(YDs, "Investors")
        End If


    End Sub

    ''' <summary>
    ''' Has the given commands run on CN within tran. Without a transaction nothing changes, and a
    ''' command that is Nothing is passed over.
    ''' </summary>
    Sub Enlist(ByVal tran As OleDb.OleDbTransaction, ByVal ParamArray cmds() As OleDb.OleDbCommand)
        If IsNothing(tran) Then Exit Sub
        For Each cmd As OleDb.OleDbCommand In cmds
            ' A command run on CN while a transaction is pending must carry that transaction, or
            ' ADO.NET refuses it. Setting Connection to CN also takes the command off the
            ' adapter's own connection.
            If Not IsNothing(cmd) Then cmd.Connection = CN : cmd.Transaction = tran
        Next
    End Sub

    ''' <summary>
    ''' Posts pre-checks dated from sdate through edate, optionally limited to one ID and investor
    ''' key. Each one is copied into Checks and added to the investor's DistYTD and WithYTD totals,
    ''' and each posted pre-check is deleted. All of it runs in one transaction on CN. Results go to
    ''' lst when one is given.
    ''' </summary>
    Sub PostChecks(ByVal id As String, ByVal key As Integer, ByVal sdate As Date, ByVal edate As Date, ByVal lst As ListBox)
        Dim sql As String
        Dim CRCB, IRCB, DCPCB As OleDb.OleDbCommandBuilder
        Dim PRDA, CRDA, IRDA As OleDb.OleDbDataAdapter
        Dim PRRow, CRRow As DataRow
        Dim IRRow() As DataRow
        Dim ds, dsc As DataSet
        Dim rc, a As Integer
        'Create select for PreChecks
        sql = "SELECT * FROM PreChecks"
        ' OleDb parameters are positional. The AddWithValue calls below must match the order of
        ' the ? marks: from date, to date, then ID.
        sql &= " WHERE CheckDate BETWEEN ? AND ?"
        'Select by ID (Partnership or Investor)
        If Trim(id) <> "" And id <> "0" Then
            sql &= " AND ID = ?"
        Else
            ' With no ID, rows are kept whose ID sorts after three spaces.
            sql &= " AND ID > '   '"
        End If
        If key > 0 Then
            sql &= " AND Key = " & key 'Select by investor
        End If
        sql &= " ORDER BY CheckNumber"
        'Start with prechecks (get all columns and copy fast)
        PRDA = New OleDb.OleDbDataAdapter(sql, CN.ConnectionString)
        PRDA.SelectCommand.Parameters.AddWithValue("FromDate", sdate.Date)
        ' Stretching the end date to 23:59:59 includes every check on the last day; for example,
        ' edate 3/31 covers up to 3/31 23:59:59.
        PRDA.SelectCommand.Parameters.AddWithValue("ToDate", edate.Date.Add(New TimeSpan(23, 59, 59)))
        If Trim(id) <> "" And id <> "0" Then
            PRDA.SelectCommand.Parameters.AddWithValue("ID", id)
        End If
        CRDA = New OleDb.OleDbDataAdapter("SELECT * FROM Checks", CN.ConnectionString)
        ds = New DataSet("CheckProcess")
        ' Loads only the schema of Checks, giving an empty table that new rows can be copied into.
        CRDA.FillSchema(ds, SchemaType.Source, "Checks")
        CRCB = New OleDb.OleDbCommandBuilder(CRDA)
        CRCB.QuotePrefix = "["
        CRCB.QuoteSuffix = "]"
        CRDA.InsertCommand = CRCB.GetInsertCommand
        DCPCB = New OleDb.OleDbCommandBuilder(PRDA)
        DCPCB.QuotePrefix = "["
        DCPCB.QuoteSuffix = "]"
        ' The delete command removes posted pre-checks once their rows are marked deleted below.
        PRDA.DeleteCommand = DCPCB.GetDeleteCommand

        Try
            ' The fill runs on the adapter's own connection before the transaction starts, so the
            ' rows are read outside it.
            rc = PRDA.Fill(ds, "PreChecks")
        Catch exF As Exception
            MsgBox("Error reading the checks to post: " & exF.Message)
            Exit Sub
        End Try
        If rc = 0 Then
            MsgBox("There are no checks to post with the entered parameters.")
            Exit Sub
        End If

        'Updated YTD for Investors
        IRDA = New OleDb.OleDbDataAdapter("SELECT * FROM Investors", CN.ConnectionString)
        dsc = New DataSet("Investors")
        ' Loads every investor, so the year-to-date totals can be changed in memory and written
        ' back in one update.
        IRDA.Fill(dsc, "Investors")
        IRCB = New OleDb.OleDbCommandBuilder(IRDA)
        IRCB.QuotePrefix = "["
        IRCB.QuoteSuffix = "]"
        IRDA.UpdateCommand = IRCB.GetUpdateCommand

        'Begin transaction Processing: the checks, the year-to-date totals and the posted pre-checks
        'are written on CN within it, so they stand or fall together
        Dim tran As OleDb.OleDbTransaction
        tran = CN.BeginTransaction()
        ' The insert, update and delete commands now run on CN within tran. The selects above have
        ' already run.
        Enlist(tran, CRDA.InsertCommand, IRDA.UpdateCommand, PRDA.DeleteCommand)

        If Not IsNothing(lst) Then lst.Items.Clear()
        For Each PRRow In ds.Tables("PreChecks").Rows
            CRRow = ds.Tables("Checks").NewRow
            ' Copies by column position, which relies on Checks having the PreChecks columns in
            ' the same order.
            For a = 0 To PRRow.Table.Columns.Count - 1
                CRRow.Item(a) = PRRow.Item(a)
            Next
            ds.Tables("Checks").Rows.Add(CRRow)

            'UPDATES to YTD ON Investor Table
            IRRow = dsc.Tables("Investors").Select("Key = " & PRRow.Item("Key"))
            Try
                IRRow(0).Item("DistYTD") += CDec(PRRow.Item("Amount"))
                IRRow(0).Item("WithYTD") += CDec(PRRow.Item("Withholding"))
            Catch exIRU As Exception
                If Not IsNothing(lst) Then lst.Items.Add("ERROR: Key=" & PRRow.Item("Key") & ", Message= " & exIRU.Message)
            End Try
        Next
        ' A failing insert leaves its row Added, with a RowError, and does not throw. The loop
        ' below relies on this to tell posted checks from failed ones.
        CRDA.ContinueUpdateOnError = True
        Try
            rc = CRDA.Update(ds, "Checks")
            rc = IRDA.Update(dsc, "Investors") 'YTD
        Catch exU As Exception
            ' Rolls back the checks and totals already written in this transaction.
            tran.Rollback()
            MsgBox("A Severe ERROR Ocurred while posting checks: " & exU.Message)
            Exit Sub
        End Try

        If Not IsNothing(lst) Then
            If lst.Items.Count > 0 Then
                MsgBox("There are Errors." & vbCrLf & "Examine the Post Checks window before continuing")
            End If
            ' The YTD errors were already reported by the message above. The list is cleared for
            ' the per-check results.
            lst.Items.Clear()
        End If

        Dim sMsg As String
        For Each CRRow In ds.Tables("Checks").Rows
            sMsg = "CHK# " & lpad(CRRow.Item("CheckNumber"), 10) & "  " & CType(CRRow.Item("CheckDate"), Date).Date & "  AMT: " & decFormat(CRRow.Item("Amount"), 13, 2)
            ' A row that was inserted is Unchanged after Update. Any other state means its insert
            ' failed, so its pre-check is kept.
            If CRRow.RowState <> DataRowState.Unchanged Then
                sMsg = "<FAILED> " & sMsg
            Else
                Dim dr() As DataRow
                ' Marks the first pre-check with the same check number for deletion.
                dr = ds.Tables("PreChecks").Select("CheckNumber = " & CRRow.Item("CheckNumber"))
                dr(0).Delete()
            End If
            If Not IsNothing(lst) Then lst.Items.Add(sMsg)
        Next

        Try
            ' Deletes the posted pre-checks. A failure rolls back the inserts and totals as well.
            rc = PRDA.Update(ds, "PreChecks")
        Catch exU As Exception
            tran.Rollback()
            MsgBox("A Severe ERROR Ocurred while posting checks: " & exU.Message)
            Exit Sub
        End Try
        ' Rows still in the table here are the pre-checks that were not posted; their row errors
        ' go to the console.
        For Each PRRow In ds.Tables("PreChecks").Rows
            Console.WriteLine(PRRow.RowError.ToString)
        Next
        tran.Commit()
    End Sub

    ''' <summary>
    ''' Spells out the whole-dollar part of d in capitals and ends with "DOLLARS AND"; cents are
    ''' left out. For example, 1234.56 gives "ONE THOUSAND TWO HUNDRED THIRTY FOUR DOLLARS AND" and
    ''' 150000 gives "ONE HUNDRED FIFTY THOUSAND DOLLARS AND".
    ''' </summary>
    Function NumberToAlpha(ByVal d As Decimal) As String
        Dim a1() As String = {"ZERO", "ONE", "TWO", "THREE", "FOUR", "FIVE", "SIX", "SEVEN", "EIGHT", "NINE", "TEN", "ELEVEN", "TWELVE", "THIRTEEN", "FOURTEEN", "FIFTEEN", "SIXTEEN", "SEVENTEEN", "EIGHTEEN", "NINETEEN"}
        Dim a2() As String = {"", "TEN", "ELEVEN", "TWELVE", "THIRTEEN", "FOURTEEN", "FIFTEEN", "SIXTEEN", "SEVENTEEN", "EIGHTEEN", "NINETEEN", "TWENTY", "THIRTY", "FORTY", "FIFTY", "SIXTY", "SEVENTY", "EIGHTY", "NINETY"}
        Dim a3() As String = {"", "", "TWENTY", "THIRTY", "FORTY", "FIFTY", "SIXTY", "SEVENTY", "EIGHTY", "NINETY"}
        Dim sConv As String
        ' Fix drops the fraction first. A negative amount matches no branch and comes out as "ZERO
        ' DOLLARS AND".
        Dim iNo As Int32 = Fix(d)
        Dim bThousands As Boolean = False
        'Break the number down to hundred of millions.
        If iNo >= 1000000 Then
            sConv = a1(iNo \ 1000000) & " MILLION"
            iNo = iNo - ((iNo \ 1000000) * 1000000)
        End If
        If iNo >= 100000 Then
            sConv = sConv & " " & a1(iNo \ 100000) & " HUNDRED"
            iNo = iNo - ((iNo \ 100000) * 100000)
            If iNo >= 10000 Then
                If iNo \ 10000 > 1 Then
                    sConv = sConv & " " & a3(iNo \ 10000)
                    iNo = iNo - ((iNo \ 10000) * 10000)
                    If iNo >= 1000 Then
                        sConv = sConv & " " & a1(iNo \ 1000)
                        iNo = iNo - ((iNo \ 1000) * 1000)
                    End If
                Else
                    ' For 10 to 19 thousand, a2 is indexed by the thousands minus 9; for example,
                    ' 15000 gives a2(6), "FIFTEEN".
                    sConv = sConv & " " & a2(CInt(iNo \ 1000) - 9)
                    iNo = iNo - ((iNo \ 1000) * 1000)
                End If
            End If
            bThousands = True
        End If


        ' Tens of thousands of 20 or more use a3; for example, 45000 gives "FORTY" and then a1(5),
        ' "FIVE".
        If iNo >= 10000 Then
            If iNo \ 10000 > 1 Then
                sConv = sConv & " " & a3(iNo \ 10000)
                iNo = iNo - ((iNo \ 10000) * 10000)
                If iNo >= 1000 Then
                    sConv = sConv & " " & a1(iNo \ 1000)
                    iNo = iNo - ((iNo \ 1000) * 1000)
                End If
            Else
                sConv = sConv & " " & a2(CInt(iNo \ 1000) - 9)
                iNo = iNo - ((iNo \ 1000) * 1000)
            End If
            bThousands = True
        End If

        If iNo >= 1000 Then
            sConv = sConv & " " & a1(iNo \ 1000)
            iNo = iNo - ((iNo \ 1000) * 1000)
            bThousands = True
        End If
        ' THOUSAND is added once, whichever branch set the flag.
        If bThousands Then sConv = sConv & " THOUSAND"
        If iNo >= 100 Then
            sConv = sConv & " " & a1(iNo \ 100) & " HUNDRED"
            iNo = iNo - ((iNo \ 100) * 100)
        End If

        If iNo >= 20 Then
            sConv = sConv & " " & a3(iNo \ 10)
            iNo = iNo - ((iNo \ 10) * 10)
        End If
        If iNo > 0 Then
            sConv = sConv & " " & a1(iNo)
        End If
        ' An amount under one dollar spells as ZERO.
        If Trim(sConv) = "" Then sConv = "ZERO"
        sConv = sConv & " DOLLARS AND"
        NumberToAlpha = Trim(sConv)
    End Function

    ''' <summary>
    ''' Left-pads s with spaces to length l; for example, lpad("42", 5) gives "   42". When s is
    ''' longer than l, Space fails and the error is skipped, so the result is Nothing.
    ''' </summary>
    Function lpad(ByVal s As String, ByVal l As Integer) As String
        On Error Resume Next
        lpad = Space(l - Len(s)) & s
    End Function

    ''' <summary>
    ''' Right-pads s with spaces to length l. As in lpad, a longer s gives Nothing.
    ''' </summary>
    Function rtpad(ByVal s As String, ByVal l As Integer) As String
        On Error Resume Next
        rtpad = s & Space(l - Len(s))
    End Function

    ''' <summary>
    ''' Formats n with d decimals, right-aligned in l characters. For l = 13 and d = 2 the format is
    ''' "#########0.00", so 1234.5 becomes "1234.50" padded to 13. When l is below 1 the result is
    ''' Nothing.
    ''' </summary>
    Function decFormat(ByVal n As Decimal, ByVal l As Integer, ByVal d As Integer) As String
        If l >= 1 Then
            Dim f As String = StrDup(l - d - 2, "#") & "0." & StrDup(d, "0")
            decFormat = lpad(Format(n, f), l)
        End If
    End Function

    ''' <summary>
    ''' Saves the state of each top-level control to the registry, keyed by the module name,
    ''' "Forms_" plus the form name, and the control name. RecallForm reads back the same keys, so
    ''' control names must not change between calls.
    ''' </summary>
    Sub StoreForm(ByVal frm As Form)
        Dim ctl As Control
        Dim lst As ListBox
        Dim cbo As ComboBox
        Dim rdb As RadioButton
        Dim chk As CheckBox
        Dim dtp As DateTimePicker


        ' The first module's name of the running assembly serves as the registry application name.
        Dim Assem As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly
        Dim MArray() As Reflection.Module
        MArray = Assem.GetModules

        ' A control whose value cannot be saved is skipped.
        On Error Resume Next
        For Each ctl In frm.Controls
            ' The exact type name is compared, so subclasses of these controls are not saved.
            If ctl.GetType.ToString = "System.Windows.Forms.TextBox" Then
                SaveSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, ctl.Text)
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.ListBox" Then
                lst = CType(ctl, ListBox)
                SaveSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, CStr(lst.SelectedIndex))
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.ComboBox" Then
                cbo = CType(ctl, ComboBox)
                SaveSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, CStr(cbo.SelectedIndex))
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.RadioButton" Then
                rdb = CType(ctl, RadioButton)
                SaveSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, CStr(rdb.Checked))
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                chk = CType(ctl, CheckBox)
                SaveSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, CStr(chk.Checked))
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.DateTimePicker" Then
                dtp = CType(ctl, DateTimePicker)
                ' The date is stored as text in the current culture, and RecallForm reads it back
                ' with CDate.
                SaveSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, dtp.Value.Date.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restores the values StoreForm saved. A missing setting gives an empty TextBox, no selection
    ''' (-1) for lists and combos, unchecked boxes and today's date.
    ''' </summary>
    Sub RecallForm(ByVal frm As Form)
        Dim ctl As Control
        Dim lst As ListBox
        Dim cbo As ComboBox
        Dim chk As CheckBox
        Dim rdb As RadioButton
        Dim dtp As DateTimePicker

        Dim Assem As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly
        Dim MArray() As Reflection.Module
        MArray = Assem.GetModules

        On Error Resume Next
        For Each ctl In frm.Controls
            If ctl.GetType.ToString = "System.Windows.Forms.TextBox" Then
                ctl.Text = GetSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, "")
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.ListBox" Then
                lst = CType(ctl, ListBox)
                ' Val turns the stored text into an index; an index that is out of range fails and
                ' is skipped.
                lst.SelectedIndex = Val(GetSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, "-1"))
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.ComboBox" Then
                cbo = CType(ctl, ComboBox)
                cbo.SelectedIndex = Val(GetSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, "-1"))
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.CheckBox" Then
                chk = CType(ctl, CheckBox)
                chk.Checked = (GetSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, "False") = "True")
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.RadioButton" Then
                rdb = CType(ctl, RadioButton)
                rdb.Checked = (GetSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, "False") = "True")
            ElseIf ctl.GetType.ToString = "System.Windows.Forms.DateTimePicker" Then
                dtp = CType(ctl, DateTimePicker)
                dtp.Value = CDate(GetSetting(MArray(0).Name, "Forms_" & frm.Name, ctl.Name, CStr(Now.Date)))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the index of the list item under the mouse pointer, or -1. For example, with items
    ''' 16 pixels high, pointer Y 40 and TopIndex 5, the index is 40 \ 16 + 5 = 7.
    ''' </summary>
    Function GetLBIndex(ByVal lst As ListBox) As Integer
        Dim li, an As Integer
        an = -1
        ' Every row is taken to be as high as item 0. Because \ truncates toward zero, a pointer
        ' just above the list still gives row 0.
        li = lst.PointToClient(Control.MousePosition).Y \ lst.GetItemHeight(0)
        If li >= 0 And li + lst.TopIndex < lst.Items.Count Then
            an = li + lst.TopIndex
        End If
        GetLBIndex = an
    End Function

    ''' <summary>
    ''' Derives a code from the user ID and compares it with pass. Each letter adds its two-digit
    ''' alphabet position (A = 01) to the code, and a running total is folded to the sum of its
    ''' digits whenever it passes 26. The first eight characters are kept, and the first one is
    ''' replaced by the letter for the final total. For example, user "AB" gives "0102", total 3,
    ''' and the code "C102".
    ''' </summary>
    Function PassGen(ByVal pass As String, ByVal userid As String) As Boolean
        Dim t, p, a As Integer
        Dim c, P2 As String
        Dim u As String
        t = 0 : c = ""
        u = UCase(Trim(userid))
        For p = 1 To Len(u)
            a = Asc(Mid(u, p, 1)) - 65 + 1
            c = c & Format(a, "00")
            t = t + a
            ' Folding example: a total of 30 becomes 3 + 0 = 3.
            If t > 26 Then
                P2 = Format(t, "00")
                t = Val(Left(P2, 1)) + Val(Right(P2, 1))
            End If
        Next
        c = Left(c, 8)
        Mid(c, 1, 1) = Trim(Chr(t + 65 - 1))
        Return (IIf(pass = c, True, False))
    End Function

    ''' <summary>
    ''' Returns True (demo mode) unless a stored serial passes validation, starts with the expected
    ''' seven-character prefix and is activated, through the licensing COM control.
    ''' </summary>
    Function CheckRegistration() As Boolean
        Dim ES As ESELLERATECONTROL350Lib.eSeller
        Dim lNum, lProdErr As Integer
        ES = CreateObject("eSellerateControl.350")
        serialnumber = GetSetting("MBCSREI", "Options", "SerialNumber", "nonreg")
        If serialnumber = "nonreg" Then
            lNum = 0
        Else
            lNum = ES.ValidateSerialNumber(serialnumber, "", "", PubKey)
            Dim sVerCheck As String = "MBCSREI" 'Prefix for Investors
            If lNum > 0 Then
                ' A serial that validates but lacks the product prefix is treated as unregistered.
                If sVerCheck <> Left(serialnumber, 7) Then
                    lNum = 0
                End If
            Else
                lNum = 0
            End If
        End If
        If lNum > 0 Then
            ' Checks for an existing activation first and tries to activate only when that check
            ' fails. Known failure codes show a message.
            lProdErr = ES.ValidateActivation(PubID, ActID, serialnumber)
            If lProdErr <> 0 Then
                lProdErr = ES.ActivateSerialNumber(PubID, ActID, serialnumber, 0)
            End If
            'Show what happened...
            Select Case lProdErr
                Case -25000 'System error
                    ' MsgBox returns a positive button value into lNum, so the result then depends
                    ' only on lProdErr.
                    lNum = MsgBox("Product activation for GeckoSoft failed. Please contact the " & _
                     "makers of Geckosoft for further information." & _
                     "\n\n(Error = -25000)", MsgBoxStyle.OkOnly, "Error")
                Case -25001 ' server error
                    lNum = MsgBox("Product activation for GeckoSoft failed. Our server may not have " & _
                                "finished processing your order yet. Please recheck your serial number " & _
                                "and try again in a few minutes.\n\n(Error = -25001", MsgBoxStyle.OkOnly, "Error")
                Case -25002 'Invalid activation info
                    lNum = MsgBox("Product activation for GeckoSoft failed. Please contact the " & _
                                 "makers of Geckosoft for further information." & _
                                 "\n\n(Error = -25002)", MsgBoxStyle.OkOnly, "Error")
                Case -25003 ' IP Blacklist
                    lNum = MsgBox("Product activation for GeckoSoft failed. Please contact the " & _
                                "makers of Geckosoft for further information." & _
                                 "\n\n(Error = -25003)", MsgBoxStyle.OkOnly, "Error")
                Case -25004 ' IP Limit
                    lNum = MsgBox("Product activation for GeckoSoft failed. Please contact the " & _
                                 "makers of Geckosoft for further information." & _
                                 "\n\n(Error = -25004)", MsgBoxStyle.OkOnly, "Error")
                Case -25005 ' Duplicate Activation MachineInfo included
                    lNum = MsgBox("Product activation for GeckoSoft failed. GeckoSoft has already been " & _
                                     "registered on another computer. Please contact the makers of Geckosoft " & _
                                     "for further information." & _
                                     "\n\n(Error = -25005", MsgBoxStyle.OkOnly, "Error")
                Case -25009
                    lNum = MsgBox("Product activation for GeckoSoft failed. GeckoSoft has already been " & _
                                     "registered on another computer. Please contact the makers of Geckosoft " & _
                                     "for further information." & _
                                     "\n\n(Error = -25009", MsgBoxStyle.OkOnly, "Error")
                Case 0
                    'success
            End Select
        End If
        ES = Nothing
        ' With no stored serial, lNum is 0 and lProdErr stays 0, so the result is True.
        Return (IIf(lProdErr = 0 And lNum > 0, False, True))
    End Function

    ''' <summary>
    ''' Lists the partnerships by name in a drop-down list, "<ALL>" with ID 0 first where all is True.
    ''' The members are set before the data, so the selection change that DataSource raises has an ID.
    ''' </summary>
    Sub ListPartnerships(ByVal cbo As ComboBox, ByVal all As Boolean)
        Dim daP As New OleDb.OleDbDataAdapter("SELECT ID, Name FROM Partnerships ORDER BY Name", CN.ConnectionString)
        Dim dsP As New DataSet("Partnerships")
        ' The schema is loaded first, so the <ALL> row can be added before the data.
        daP.FillSchema(dsP, SchemaType.Source, "Partnerships")
        If all Then
            Dim drP As DataRow = dsP.Tables("Partnerships").NewRow
            drP("ID") = 0
            drP("Name") = "<ALL>"
            ' Added before Fill, so it comes ahead of the names sorted by the query.
            dsP.Tables("Partnerships").Rows.Add(drP)
        End If
        daP.Fill(dsP, "Partnerships")
        cbo.DisplayMember = "Name"
        cbo.ValueMember = "ID"
        cbo.DataSource = dsP.Tables("Partnerships")
    End Sub

    ''' <summary>
    ''' Builds "Last, First &lt;tin&gt;-instance [id]", with the names trimmed; for example, Lee,
    ''' Ann, tin 123, instance 2 and id P1 give "Lee, Ann &lt;123&gt;-2 [P1]".
    ''' </summary>
    Function GetDisplayName(ByVal id As String, ByVal tin As String, ByVal instance As Integer, ByVal firstname As String, ByVal lastname As String) As String
        Return (Trim(lastname) & ", " & Trim(firstname) & " <" & tin & ">-" & instance.ToString & " [" & id & "]")
    End Function

End Module
