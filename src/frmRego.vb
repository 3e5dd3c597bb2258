''' <summary>
''' Shows the licence text and registers the program by checking a company name and code against
''' RegoCode, then recording the result. Load pre-fills both fields from the first Property row.
''' cmdDone_Click validates the input and sets the shared Multiple_Databases flag, Registered_Name
''' and two splash-form menu items. It then calls Register, which reads that flag to decide which
''' columns to write to the database.
''' </summary>
Public Class frmRego


    Private Store_Rego_Code As String
    ''' <summary>
    ''' Set on the first Activated event so the initial focus move happens only once.
    ''' </summary>
    Private FormActive As Boolean

    Private Sub frmRego_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Trap
        Dim Txt As String

        Txt = "You can register for multiple rain recording sites by purchasing a software license from Redgum Systems."
        Txt = Txt & " A license costs AUS $" & PackageCost & " inc GST."
        Label4.Text = Txt

        Dim tempDataSet As New DataSet
        Dim tempAdapter As New OleDb.OleDbDataAdapter("SELECT * FROM Property", RainDB_Connectionstring)
        tempAdapter.Fill(tempDataSet)
        ' Only the first Property row is read; if the table is empty, both fields stay blank.
        If tempDataSet.Tables(0).Rows.Count > 0 Then
            txtRegoCode.Text = tempDataSet.Tables(0).Rows(0).Item("Key")
            ' A stored key equal to 98789 is not displayed: the box is cleared and the value is
            ' kept in Store_Rego_Code instead.
            If Val(txtRegoCode.Text) = 98789 Then
                txtRegoCode.Text = ""
                Store_Rego_Code = "98789"
            End If
            txtCompanyName.Text = FixNull(tempDataSet.Tables(0).Rows(0).Item("Registered_name"), False)
        End If

        Dim Warranty As String
        Warranty = "THIS SOFTWARE AND MANUAL ARE SOLD 'AS IS' AND WITHOUT WARRANTIES AS TO PERFORMANCE OR MERCHANTABILITY. THE SELLER'S SALESPERSONS MAY HAVE MADE STATEMENTS ABOUT THIS SOFTWARE.  ANY SUCH STATEMENTS DO NOT CONSTITUTE WARRANTIES AND SHALL NOT BE RELIED ON BY THE BUYER IN DECIDING WHETHER TO PURCHASE THIS PROGRAM."
        Warranty = Warranty & vbNewLine & vbNewLine & "THIS PROGRAM IS SOLD WITHOUT ANY EXPRESS OR IMPLIED WARRANTIES WHATSOEVER. BECAUSE OF THE DIVERSITY OF CONDITIONS AND HARDWARE UNDER WHICH THIS PROGRAM MAY BE USED, NO WARRANTY OF FITNESS FOR A PARTICULAR PURPOSE IS OFFERED. THE USER IS ADVISED TO TEST THE PROGRAM THOROUGHLY BEFORE RELYING ON IT. THE USER MUST ASSUME THE ENTIRE RISK OF USING THE PROGRAM. ANY LIABILITY OF SELLER OR MANUFACTURER WILL BE LIMITED EXCLUSIVELY TO PRODUCT REPLACEMENT OR REFUND OF THE PURCHASE PRICE."
        Warranty = Warranty & vbNewLine & vbNewLine & "The above terms constitute the entire agreement between you and Redgum Systems (ABN 00 000 000 000) with regard to the Software, which you accept by clicking on 'Register' below, and such agreement may not be modified except in writing and signed by both parties.  If any provision of this agreement is invalid or unenforceable under applicable law, it is to that extent deemed omitted and the remaining provisions will continue in full force and effect.  This agreement will be construed and enforced in accordance with the law of New South Wales."
        txtAgreement.Text = Warranty

        ' Errors during disposal are ignored, and Exit Sub stops normal flow from falling into
        ' Err_Trap.
        On Error Resume Next
        tempDataSet.Dispose()
        tempAdapter.Dispose()
        Exit Sub
Err_Trap:
        MsgBox(Err.Number & ". " & Err.Description & " (while loading registration form.)")
    End Sub

    Private Sub frmRego_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus; the flag limits the focus move to the
        ' first time.
        If FormActive Then Exit Sub
        FormActive = True
        txtCompanyName.Focus()
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        If Trim(txtCompanyName.Text) = "" Then
            MsgBox("You have not specified the Company Name.", MsgBoxStyle.Exclamation, "Missing Data.")
            Exit Sub
        End If

        ' The flag is reset first so a previous success does not carry over; it becomes True only
        ' when the code equals RegoCode for the typed name.
        Multiple_Databases = False
        If Val(txtRegoCode.Text) = RegoCode(txtCompanyName.Text) Then
            Multiple_Databases = True
            frmSplash.mnuCreateDatabase.Enabled = True
            frmSplash.mnuselect.Enabled = True
        End If
        ' A code of 98789 passes with any name but leaves Multiple_Databases False and the menus
        ' untouched. Register then writes only the name, not the key.
        If Val(txtRegoCode.Text) = RegoCode(txtCompanyName.Text) Or Val(txtRegoCode.Text) = 98789 Then
            ' This call must follow the flag assignment above, because Register uses the flag to
            ' decide whether [Key] is updated.
            Register()
            lblResult.Text = "Registration Successful."
            lblResult.Visible = True
            Registered_Name = Trim(txtCompanyName.Text)
        Else
            lblResult.Text = "Registration failed!"
            lblResult.Visible = True
            frmSplash.mnuCreateDatabase.Enabled = False
            frmSplash.mnuselect.Enabled = False
            Multiple_Databases = False
        End If
    End Sub

    Private Sub Register()
        On Error GoTo Err_Trap
        Dim SQLcmd As String
        ' Doubling single quotes keeps a name containing an apostrophe a valid SQL literal.
        SQLcmd = "UPDATE [Property] SET [Registered_name] = '" & Replace(Trim(txtCompanyName.Text), "'", "''") & "'"
        ' The key is written as a number from Val, so "123abc" is stored as 123.
        If Multiple_Databases Then SQLcmd = SQLcmd & ", [Key] = " & CStr(Val(txtRegoCode.Text))
        ' Only the row with ID 1 is changed.
        SQLcmd = SQLcmd & " WHERE ID=1"
        Execute_OLEDB_Command(RainDB_Connectionstring, SQLcmd)
        ' Reached only if the update raised no error; on failure, DemoSystem keeps its old value.
        DemoSystem = False
        Exit Sub
Err_Trap:
        MsgBox(Err.Number & ". " & Err.Description & " (while registering the system.)")

    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    Private Sub frmRego_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Exit Sub
    End Sub

    Private Sub txtCompanyName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.Enter
        ' Hides the previous result once the user returns to edit either field.
        lblResult.Visible = False
    End Sub

    Private Sub txtRegoCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRegoCode.Enter
        lblResult.Visible = False
    End Sub

    Private Sub cmdOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrder.Click
        ' This form closes before the order form opens modally, and the order form reference is
        ' cleared after it is dismissed.
        Me.Close()
        frmOrder.ShowDialog()
        frmOrder = Nothing
    End Sub
End Class
