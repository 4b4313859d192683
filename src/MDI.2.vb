Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    Public WithEvents MenuStrip As System.Windows.Forms.MenuStrip

    ''' <summary>
    ''' New Company closes the current company first. Crcompany is set to True before the modal
    ''' welcome dialog, so the flag is already set while that dialog runs.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click, mnu_newcompany.Click
        If MsgBox("This action will close the company that is now open." & vbNewLine & "Do you want to continue?", vbYesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Me.Text = "Financial Accounting (Enterprise Edition)"
            ' Child windows are closed before str_path is cleared and the welcome dialog is shown
            ' modally over this frame.
            Close_All_forms()
            Frm_welcome.Str_Exit = "NO"
            str_path = ""
            Crcompany = True
            Frm_welcome.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' Open Company does the same as close company, but asks first and leaves Crcompany untouched.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripButton.Click, mnuopencompany.Click
        If MsgBox("This action will close the company that is now open." & vbNewLine & "Do you want to close the company?", vbYesNo + MsgBoxStyle.Question, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Dim FileName As String = ""
            Frm_welcome.Str_Exit = "NO"
            Close_All_forms()
            str_path = ""
            Me.Text = "Financial Accounting (Enterprise Edition)"
            Frm_welcome.ShowDialog(Me)
        End If
    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        saveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If saveFileDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim FileName As String = saveFileDialog.FileName
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Application.Exit()
    End Sub

    Private Sub mnu_vendor_AvailableChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_vendor.AvailableChanged

    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_vendor.Click
        Frm_Vendorr.MdiParent = Me
        Frm_Vendorr.Show()
        Frm_Vendorr.Refresh()
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_item.Click

    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_stock.Click

    End Sub
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu_sale.Click

    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnupurchase.Click

    End Sub
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Frm_Serch_Computers.Show()
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles changepasswordmenu.Click
        Frm_Change_Password.MdiParent = Me
        Frm_Change_Password.Show()
        Frm_Change_Password.Refresh()
    End Sub
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles backupmenu.Click
        frM_backup_login.str_Frompath = str_path
        frM_backup_login.Label1.Text = "Company - " & Str_Company_Name
        frM_backup_login.MdiParent = Me
        frM_backup_login.Show()
        frM_backup_login.Refresh()
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles startupmenu.Click

    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usermenu.Click

    End Sub

    Private Sub MDI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If MsgBox("Are you sure you want to exit? ", vbYesNo + MsgBoxStyle.Question, "Financial Accounting (Enterprise Edition)") = vbYes Then
            ' End runs from the message loop, the window kept till then: under Application.Exit this
            ' handler holds the lock on the open forms, which Mono's shutdown waits for.
            BeginInvoke(New MethodInvoker(Sub() End))
            e.Cancel = True
        Else
            ' Cancelling keeps the main window and every child open.
            e.Cancel = True
        End If
    End Sub
    Private Sub MDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sd As DateTime
        str_path = Application.StartupPath
        Dim RegKey2 As Microsoft.Win32.RegistryKey
        ' Opening HKEY_LOCAL_MACHINE\SOFTWARE for writing needs rights to that hive.
        RegKey2 = LocalMachine.OpenSubKey("SOFTWARE", True)
        ' CreateSubKey opens the key if it exists or creates it. This is why the OpenSubKey below
        ' can find it on a first run.
        RegKey2.CreateSubKey("Data Doctor Enterprise Edition")
        RegKey2.Close()
        RegKey2 = Nothing

        RegKey2 = LocalMachine.OpenSubKey("Software\Data Doctor Enterprise Edition", True)
        Dim keyValue As String = RegKey2.GetValue("KEY", "")
        Dim sys1 As String = RegKey2.GetValue("SYS", "")
        ' An empty KEY is treated as a first run. The Serial table is cleared and restarted at 30
        ' days from now.
        If keyValue = "" Then
            RegKey2.SetValue("KEY", Encrypt(Date.Now))
            OpenConnection()

            SQL = "Delete * from Serial"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            valdd = 30

            ' The # delimiters mark an Access SQL date literal. The text inside comes from
            ' Date.Now in the current culture's date format.
            SQL = "insert into Serial values('30',#" & Date.Now & "#)"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            sd = Date.Now
            ' keyValue is replaced so the reinsert below, if needed, decrypts a valid date.
            keyValue = Encrypt(Date.Now)
        Else
            Try
                ' If SYS cannot be decrypted, the exception is swallowed and valdd keeps its prior
                ' value. Val returns 0 for text that is not a number.
                valdd = Val(Decrypt(sys1))
            Catch
            End Try

            ' A KEY that does not decrypt to a date resets the table and sets the count to zero,
            ' so the licence screen shows "Please Register".
            If IsDate(Decrypt(keyValue)) = True Then
                sd = Decrypt(keyValue)
            Else
                RegKey2.SetValue("KEY", Encrypt(Date.Now))
                OpenConnection()
                SQL = "Delete * from Serial"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                SQL = "insert into Serial values('30',#" & Date.Now.Day & "#)"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                valdd = 0
            End If
        End If

        Dim cd As DateTime = DateTime.Now

        str_path = Application.StartupPath
        OpenConnection()
        Dim bln As Boolean
        SQL = "select * from Serial"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' Only the first Serial row is read. Its Date overrides the one taken from the registry.
        If Reader.Read Then
            bln = True
            sd = Reader("Date")
        Else
            bln = False
        End If

        ' An empty Serial table is refilled with 30 days, dated from the registry KEY.
        If bln = False Then
            OpenConnection()

            SQL = "insert into Serial values('30',#" & Decrypt(keyValue) & "#)"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        ' sd is the Serial row's date if a row exists. Otherwise it is the date decrypted from the
        ' registry KEY, or the current time on a first run.
        If sd < cd Then
            cd = DateTime.Now
            ' Days elapsed since the stored date are taken off the count. DateDiff(cd, sd) is
            ' negative here because sd is earlier. For example, 30 left and a last run 10 days ago
            ' gives 30 + (-10) = 20.
            valdd = valdd + DateDiff(DateInterval.Day, cd.Date, sd.Date)
            ' The date column is bracketed because Date is a reserved word in Access SQL.
            SQL = "Update Serial set serial = '" & valdd & "', [date] =#" & DateTime.Now & "#"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Else
            ' When the stored date is not earlier than now, one day is still taken off, unless the
            ' two timestamps are exactly equal.
            If sd <> cd Then valdd = valdd - 1
            SQL = "Update Serial set serial = '" & valdd & "', [date] =#" & DateTime.Now & "#"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        ' The new count and today's date are written back, so the next start counts from this run.
        RegKey2.SetValue("SYS", Encrypt(valdd))

        RegKey2.SetValue("KEY", Encrypt(Date.Now))

        ' A count of zero or below shows "Please Register" and disables Button2.
        If valdd > 0 Then
            Frm_Licences1.Label3.Text = valdd & " Days left to use"
            Frm_Licences1.Button2.Enabled = True
        Else
            Frm_Licences1.Label3.Text = "Please Register"
            Frm_Licences1.Button2.Enabled = False
        End If

        ' The licence dialog is modal. The welcome dialog opens only after it closes.
        Frm_Licences1.ShowDialog(Me)

        Frm_welcome.ShowDialog(Me)

        OpenConnection()
        SQL = "Select Fine_Year from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            sd = Reader("Fine_Year") & ""
        End If
        Reader.Close()
        ' Str_Exit is reset to "NO" after the welcome dialog returns, as it is before each later
        ' showing.
        Frm_welcome.Str_Exit = "NO"
    End Sub

    Private Sub mnuexit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuexit.Click
        Application.Exit()
    End Sub
    Private Sub AccountGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountGroupToolStripMenuItem.Click
        ' MdiParent is set before Show so the form opens inside this frame. Each click reuses the
        ' form's default instance rather than opening a second copy.
        Frm_Account.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Account.Show()    'Display the form.
        Frm_Account.Refresh()
    End Sub
    Private Sub mnuaccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuaccount.Click
        ' Show_Status is cleared before the accounts form is shown, as it is for the sales
        ' register.
        Show_Status = ""
        Frm_Accounts_l.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Accounts_l.Show()    'Display the form.
        Frm_Accounts_l.Refresh()
    End Sub
    Private Sub mnucustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucustomer.Click
        Frm_Customer.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Customer.Show()    'Display the form.
        Frm_Customer.Refresh()
    End Sub
    Private Sub LedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub mnuvoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_Voucher.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Voucher.Show()    'Display the form.
        Frm_Voucher.Refresh()
    End Sub
    Private Sub item_group_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles item_group.Click
        Frm_Item_Group.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Item_Group.Show()    'Display the form.
        Frm_Item_Group.Refresh()
    End Sub
    Private Sub mnu_item_creation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_item_creation.Click
        Frm_Item_Group_Creation.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Item_Group_Creation.Show()    'Display the form.
        Frm_Item_Group_Creation.Refresh()
    End Sub
    Private Sub StockGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockGroupToolStripMenuItem.Click
        Frm_Store.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Store.Show()    'Display the form.
        Frm_Store.Refresh()
    End Sub
    Private Sub StockCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockCenterToolStripMenuItem.Click
        Frm_Stock_Group_Creation.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Stock_Group_Creation.Show()    'Display the form.
        Frm_Stock_Group_Creation.Refresh()
    End Sub
    ''' <summary>
    ''' This menu item opens the unit form, not a ledger form.
    ''' </summary>
    Private Sub mnu_ledger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_ledger.Click
        Frm_Unit.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Unit.Show()    'Display the form.
        Frm_Unit.Refresh()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenu.Click
        About_us.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        About_us.Show()    'Display the form.
        About_us.Refresh()
    End Sub
    Private Sub NewUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewUserMenu.Click
        Frm_User_Creation.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_User_Creation.Show()    'Display the form.
        Frm_User_Creation.Refresh()
    End Sub

    Private Sub mnueditcompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnueditcompany.Click
        Frm_Edit_Company.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Edit_Company.Show()    'Display the form.
        Frm_Edit_Company.Refresh()
    End Sub

    Private Sub NewWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPTIONMENU.Click

    End Sub


    Private Sub SaleOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleMenu.Click
        Show_Status = ""
        Frm_Sales_Register.MdiParent = Me         'Indicates that the form is an MDI child of the form named me.
        Frm_Sales_Register.Show()         'Display the form.
        Frm_Sales_Register.Refresh()
    End Sub
    Private Sub CurrencyCreationToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles currencymenu.Click
        Frm_Currency.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Currency.Show()    'Display the form.
        Frm_Currency.Refresh()
    End Sub


    ''' <summary>
    ''' Close Company gives no confirmation, unlike New and Open.
    ''' </summary>
    Private Sub mnuclosecompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuclosecompany.Click
        Close_All_forms()
        str_path = ""
        Frm_welcome.Str_Exit = "NO"
        Me.Text = "Financial Accounting (Enterprise Edition)"
        Frm_welcome.ShowDialog(Me)
    End Sub

    Private Sub RestoreMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreMenu.Click
        Frm_Restorer.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Restorer.Show()    'Display the form.
        Frm_Restorer.Refresh()
    End Sub
    Private Sub DataConnectivityMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataConnectivityMenu.Click
        frmMain.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        frmMain.Show()    'Display the form.
        frmMain.Refresh()
    End Sub

    ''' <summary>
    ''' Closes every child window and the company's database, as closing or switching the company
    ''' needs: the welcome screen then works over the program folder's database, as at the start.
    ''' </summary>
    Private Sub Close_All_forms()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        Conn.Close()
        str_path = Application.StartupPath
        OpenConnection()
    End Sub

    Private Sub CurrencyConvertorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrencyConvertormenu.Click
        Frm_Currency_Convertor.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Currency_Convertor.Show()    'Display the form.
        Frm_Currency_Convertor.Refresh()
    End Sub
    Private Sub UnitCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_Unit.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Unit.Show()    'Display the form.
        Frm_Unit.Refresh()
    End Sub
    Private Sub TaxTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxTypeMenu.Click
        Frm_TaxType.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_TaxType.Show()    'Display the form.
        Frm_TaxType.Refresh()
    End Sub
    Private Sub mnu_voucher_series_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_Serial.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Serial.Show()    'Display the form.
        Frm_Serial.Refresh()
    End Sub
    Private Sub SaleOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleOrderMenu.Click
        Frm_Sales.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Sales.Show()    'Display the form.
        Frm_Sales.Refresh()
    End Sub
    Private Sub VatClassCreationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sundrymenu.Click
        Frm_Tax.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Tax.Show()    'Display the form.
        Frm_Tax.Refresh()
    End Sub
    Private Sub SaleTransferFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles STFormMenu.Click
        fRM_fORM_TYPE.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        fRM_fORM_TYPE.Show()    'Display the form.
        fRM_fORM_TYPE.Refresh()
    End Sub
    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsMenu.Click

        ' FAHelp.chm must sit in the program's startup folder.
        Dim strName As String = Application.StartupPath + "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = strName
        Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace)
    End Sub

    Private Sub mnu_cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_cash.Click
        Frm_Cash_voucher3.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Cash_voucher3.Show()    'Display the form.
        Frm_Cash_voucher3.Refresh()
    End Sub
    Private Sub mnu_bank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_bank.Click
        Frm_Bank.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Bank.Show()    'Display the form.
        Frm_Bank.Refresh()
    End Sub
    Private Sub mnu_journal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_journal.Click
        Frm_Journal_voucher3.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Journal_voucher3.Show()    'Display the form.
        Frm_Journal_voucher3.Refresh()
    End Sub
    Private Sub mnu_debit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_debit.Click
        Frm_Debit.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Debit.Show()    'Display the form.
        Frm_Debit.Refresh()
    End Sub
    Private Sub mnu_credit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_credit.Click
        Frm_Credit.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Credit.Show()    'Display the form.
        Frm_Credit.Refresh()
    End Sub
    Private Sub SaleReturnMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleReturnMenu.Click
        Show_Status = ""
        Frm_Sales_Return.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Sales_Return.Show()    'Display the form.
        Frm_Sales_Return.Refresh()
    End Sub
    Private Sub PurchaseOrderMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseOrderMenu.Click
        Frm_Purchase.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Purchase.Show()    'Display the form.
        Frm_Purchase.Refresh()
    End Sub
    Private Sub MNU_PURCHASE_ORDER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNU_PURCHASE_ORDER.Click
        Show_Status = ""
        Frm_Purchase_Register.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Purchase_Register.Show()    'Display the form.
        Frm_Purchase_Register.Refresh()
    End Sub
    Private Sub MNU_PURCHASE_RETURN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNU_PURCHASE_RETURN.Click
        Show_Status = ""
        Frm_Purchase_Return.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Purchase_Return.Show()    'Display the form.
        Frm_Purchase_Return.Refresh()
    End Sub

    Private Sub StockTranSMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockTranSMenu.Click
        Frm_Stock_Transfer.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Stock_Transfer.Show()    'Display the form.
        Frm_Stock_Transfer.Refresh()
    End Sub
    Private Sub StockInMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockInMenu.Click
        Frm_stock_in.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_stock_in.Show()    'Display the form.
        Frm_stock_in.Refresh()
    End Sub
    Private Sub Productionmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Productionmenu.Click
        Frm_Production.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Production.Show()    'Display the form.
        Frm_Production.Refresh()
    End Sub
    Private Sub ModifyUserMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyUserMenu.Click
        Frm_User_Modification.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_User_Modification.Show()    'Display the form.
        Frm_User_Modification.Refresh()
    End Sub
    Private Sub DeleteuserMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteuserMenu.Click
        Frm_Delete.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Delete.Show()    'Display the form.
        Frm_Delete.Refresh()
    End Sub
    Private Sub UserPermissionMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserPermissionMenu.Click
        Frm_User_Permission.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_User_Permission.Show()    'Display the form.
        Frm_User_Permission.Refresh()
    End Sub
    Private Sub FreezDateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreezDateMenu.Click
        Frm_Freeze_DateD.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Freeze_DateD.Show()    'Display the form.
        Frm_Freeze_DateD.Refresh()
    End Sub
    ''' <summary>
    ''' Lifts the freeze that Freeze Date writes: while Freeze_Date is empty, Check_Freez and
    ''' Check_Financial_Date refuse no date for it.
    ''' </summary>
    Private Sub UnFreezeDateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnFreezeDateMenu.Click
        If MsgBox("Are you sure want to Unfreeze the Date ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete * from Freeze_Date"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
    End Sub
    Private Sub CurrentDateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentDateMenu.Click
        Today_Date.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Today_Date.Show()    'Display the form.
        Today_Date.Refresh()
    End Sub
    Private Sub ShortketKeysMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortketKeysMenu.Click
        Frm_Shortcutkey.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Shortcutkey.Show()    'Display the form.
        Frm_Shortcutkey.Refresh()
    End Sub
    Private Sub IndexMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexMenu.Click
        Dim strName As String = Application.StartupPath + "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = strName
        Help.ShowHelpIndex(Me, hpAdvancedCHM.HelpNamespace)
    End Sub
    Private Sub SearchMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchMenu.Click
        Dim strName As String = Application.StartupPath + "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = strName
        Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace, HelpNavigator.Find, "")
    End Sub
    ''' <summary>
    ''' The toolbar's Calculator starts the system calculator, which the PATH finds as calc.exe.
    ''' </summary>
    Private Sub PrintPreviewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripButton.Click
        Shell("calc.exe", AppWinStyle.NormalFocus)
    End Sub
    Private Sub plrepot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plrepot.Click, ToolStripButton3.Click
        PLREPORT.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        PLREPORT.Show()    'Display the form.
        PLREPORT.Refresh()
    End Sub
    Private Sub StockReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockReportMenu.Click
        Frm_Stock_Report.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Stock_Report.Show()    'Display the form.
        Frm_Stock_Report.Refresh()
    End Sub
    Private Sub PurchaseReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReportMenu.Click, SaleReportMenu.Click
        ' One form reports the purchases and the sales; the menu item's caption names the report.
        Rpt_Purchase_Report.Set_Report(Replace(CType(sender, ToolStripItem).Text, "&", ""))
        Rpt_Purchase_Report.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Rpt_Purchase_Report.Show()    'Display the form.
        Rpt_Purchase_Report.Refresh()
    End Sub
    Private Sub DayBookMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayBookMenu.Click, CashBookMenu.Click, BankBookMenu.Click, JournalBookMenu.Click, AccountStatementMenu.Click
        ' One form lists every book; the menu item's caption names the book it lists.
        Frm_Book_Report.Set_Report(Replace(CType(sender, ToolStripItem).Text, "&", ""))
        Frm_Book_Report.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Book_Report.Show()    'Display the form.
        Frm_Book_Report.Refresh()
    End Sub
    Private Sub TrialBalanceMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrialBalanceMenu.Click, ToolStripButton2.Click
        Frm_Trial_Balance.Set_Report("Trial Balance")
        Frm_Trial_Balance.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Trial_Balance.Show()    'Display the form.
        Frm_Trial_Balance.Refresh()
    End Sub
    Private Sub BalancesheetReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalancesheetReportMenu.Click, ToolStripButton1.Click
        Frm_Trial_Balance.Set_Report("Balance Sheet")
        Frm_Trial_Balance.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Trial_Balance.Show()    'Display the form.
        Frm_Trial_Balance.Refresh()
    End Sub
    Private Sub DebitNoteReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebitNoteReportMenu.Click, CreditNoteReportMenu.Click, ProductionReportMenu.Click
        ' One form lists the notes and the productions; the menu item's caption names the report.
        Frm_Note_Report.Set_Report(Replace(CType(sender, ToolStripItem).Text, "&", ""))
        Frm_Note_Report.MdiParent = Me    'Indicates that the form is an MDI child of the form named me.
        Frm_Note_Report.Show()    'Display the form.
        Frm_Note_Report.Refresh()
    End Sub
End Class
