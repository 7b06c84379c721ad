Imports Interop.qbposfc4

Partial Public Class frmListIDDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each handler resets these item search criteria when it starts, so values from one click
    ''' never carry into the next. Only the name lookup sends them to QBPOSItemQuerySub. ItemNo
    ''' keeps this starting number whenever no item number is typed.
    ''' </summary>
    Private ItemNo As Integer = -44
    Private ALU As String = ""
    Private UPC As String = ""
    Private Desc1 As String = ""
    Private Desc2 As String = ""
    Private Size As String = ""
    Private Attr As String = ""

    Private Sub cmdDisplayFromListID_Click(sender As Object, e As EventArgs) Handles cmdDisplayFromListID.Click
        Dim cnt As Integer = 0
        Dim Name As String = ""
        Dim ErrDesc As String = ""
        ' Name first holds the trimmed type so the code can check that a type was chosen. It is
        ' replaced later by the name that is found.
        Name = Trim(cboType.Text)

        lblMsg.Text = "Looking "
        ' Refresh repaints the label now, because the query below runs on the UI thread and the
        ' form does not repaint until the handler returns.
        lblMsg.Refresh()
        ItemNo = -43
        ALU = ""
        Desc1 = ""
        Desc2 = ""
        UPC = ""
        Size = ""
        Attr = ""

        ' This trims every TextBox placed directly on the form, so spaces typed before or after a
        ' value never reach a query or a comparison.
        For Each CTL In Me.Controls
            If TypeOf CTL Is TextBox Then
                CTL.Text = Trim(CTL.Text)
            End If
        Next

        If Name = "" Then
            MsgBox("Type required")
            ' This jumps past the lookup and past the write-back, so the text boxes keep what was
            ' typed and the label ends on "Done".
            GoTo Exit_Sub
        End If

        ListID = Trim(txtListID.Text)

        If ListID = "" Then
            MsgBox("ListID required")
            GoTo Exit_Sub
        End If

        ' The match uses the exact untrimmed combo text. Any other text, including different case,
        ' falls to Case Else, and the ListID and the type text are written back.
        Select Case cboType.Text
            Case Is = "Customer"

                ' The seventh argument filters customers by ListID, and the long string lists the
                ' fields to return. CustomerRet is read only after the query returns True.
                If Not QBPOSCustomerQuerySub("", "", "", False, Nothing, "", ListID, "", True, 300, Nothing, False, "", False, "", "", "", "", True, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, ErrDesc) Then
                    lblMsg.Text = "Not Found " & ListID
                    Name = ""
                Else
                    Name = CustomerRet.FullName.GetValue
                End If

            Case Is = "Item"

                If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", ListID, False, True, 100, Nothing, Nothing, 0, "", Nothing, False, False, -9999, False, "", 0, 2, "", "", -4, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, ErrDesc) Then
                    lblMsg.Text = "Not Found " & ListID
                    Name = ""
                Else
                    Name = ItemInventoryRet.Desc1.GetValue
                End If

            Case Is = "Vendor"

                ' The ListID goes in both as the first argument and as the twelfth. The vendor's
                ' Name comes from VendorRet only when the query succeeds.
                If Not VendorQuerySub(ListID, VendorRet, cJunk, "", "", "", "", "", "", "", Nothing, ListID, False, True, 300, False, ErrDesc) Then
                    lblMsg.Text = "Not Found " & ListID
                    Name = ""
                Else
                    Name = VendorRet.Name.GetValue
                End If

            Case Else

        End Select

        ' The trimmed ListID is written back even when nothing matched, so the box shows exactly
        ' the value that was searched.
        txtListID.Text = ListID
        txtEntityName.Text = Name

Exit_Sub:

        ' A lookup that found nothing keeps its Not Found message.
        If lblMsg.Text = "Looking " Then lblMsg.Text = "Done "

    End Sub

    Private Sub cmdDisplayFromName_Click(sender As Object, e As EventArgs) Handles cmdDisplayFromName.Click
        Dim cnt As Integer = 0
        Dim Name As String = ""
        Dim ErrDesc As String = ""
        Dim Fullname As String = ""

        ' Any runtime error after this jumps to Err_Renamed, which shows the error number and
        ' description in lblMsg instead of "Done".
        On Error GoTo Err_Renamed

        lblMsg.Text = "Looking "
        lblMsg.Refresh()
        ItemNo = -44
        ALU = ""
        Desc1 = ""
        Desc2 = ""
        UPC = ""
        Size = ""
        Attr = ""

        For Each CTL In Me.Controls
            If TypeOf CTL Is TextBox Then
                CTL.Text = Trim(CTL.Text)
            End If
        Next

        Name = Trim(cboType.Text)

        If Name = "" Then
            MsgBox("Type required")
            Exit Sub
        End If

        ' The box and ListID, which is written back to it below, are cleared before the query, so
        ' a failed lookup does not leave an earlier ID looking like this search's result.
        txtListID.Text = ""
        ListID = ""

        Select Case cboType.Text
            Case Is = "Customer"

                Name = Trim(txtEntityName.Text)

                If Name = "" Then
                    MsgBox("Name required")
                    Exit Sub
                End If

                ' pUseKeys False: the name is the query's last-name filter.
                If Not QBPOSCustomerQuerySub(Name, Fullname, "", False, Nothing, "", "", "", True, 300, Nothing, False, "", False, "", "", "", "", False, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, ErrDesc) Then
                    lblMsg.Text = "Not Found " & Name
                Else
                    ListID = CustomerRet.ListID.GetValue
                End If

            ' These types run no query. Only the write-back at the end happens.
            Case Is = "Customer Message"

            Case Is = "Customer Type"

            Case Is = "Item"

                ' The first filled box wins, in this order: Item No., ALU, Desc 1, Desc 2, UPC.
                ' Size and Attr are sent only with a description. Example: Item No. empty, ALU
                ' "A1" and Desc 1 "Shirt" send only ALU "A1", and Desc1 stays "". Val keeps
                ' leading digits, so "12ab" gives 12 and "ab" gives 0.
                If txtItemNo.Text <> "" Then
                    ItemNo = Val(txtItemNo.Text)
                Else
                    If txtALU.Text <> "" Then
                        ALU = txtALU.Text
                    Else
                        If txtDesc1.Text <> "" Then
                            Desc1 = txtDesc1.Text
                            Size = txtSize.Text
                            Attr = txtAttr.Text
                        Else
                            If txtDesc2.Text <> "" Then
                                Desc2 = txtDesc2.Text
                                Size = txtSize.Text
                                Attr = txtAttr.Text
                            Else
                                If txtUPC.Text <> "" Then
                                    UPC = txtUPC.Text
                                Else
                                    ' With no criterion the handler returns before any query, so
                                    ' the label keeps this message.
                                    lblMsg.Text = "Text boxes not filled in "
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                ' ItemInventoryRet is passed in to receive the found record. Attr and Size follow
                ' the ListID-related arguments, and the ListID argument itself is empty here.
                If Not QBPOSItemQuerySub(ItemNo, ALU, UPC, Desc1, Desc2, "", "", "", "", "", "", "", "", "", False, True, 100, ItemInventoryRet, Nothing, 0, "", Nothing, False, False, -9999, False, "", 0, 2, Attr, Size, -4, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, ErrDesc) Then
                    lblMsg.Text = "Not Found " & Name
                Else
                    ' This guards the case where the query reports success but leaves no record.
                    If ItemInventoryRet IsNot Nothing Then
                        ListID = ItemInventoryRet.ListID.GetValue
                        QBPOSGetVal(ItemInventoryRet.Desc1, Name, False, False)
                        txtEntityName.Text = Name
                    Else
                        lblMsg.Text = "Not found:"
                    End If
                End If

            Case Is = "Vendor"

                Name = Trim(txtEntityName.Text)
                ' The name is passed as the fourth argument, and the search-by-ListID argument is
                ' left empty.
                If Not VendorQuerySub(ListID, VendorRet, cJunk, Name, "", "", "", "", "", "", Nothing, "", False, True, 300, False, ErrDesc) Then
                    lblMsg.Text = "Not Found " & Name
                Else
                    ListID = VendorRet.ListID.GetValue
                End If

            Case Else

        End Select

        txtListID.Text = ListID
        txtEntityName.Text = Name

Exit_Sub:

        ' A lookup that found nothing keeps its Not Found message.
        If lblMsg.Text = "Looking " Then lblMsg.Text = "Done "

        ' This Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub

Err_Renamed:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Display from Name Err=" & Ern & " " & Erd
        ' When MyTesting is True, Stop breaks into the debugger before the message is shown.
        If MyTesting Then Stop
        lblMsg.Text = Msg

    End Sub

    Private Sub cmdReturn_Click(sender As Object, e As EventArgs) Handles cmdReturn.Click
        Me.Hide()
    End Sub

End Class
