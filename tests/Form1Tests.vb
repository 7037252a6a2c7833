''' <summary>
''' Drives Form1 through its controls as a user would: each test builds and shows a form, looks up
''' controls by name anywhere in its tree, sets text or radio buttons and clicks btnDoTxn. It then
''' reads the response boxes, the receipts box or the terminal control named axCsdEft. Because the
''' terminal is the stub, approvals, response codes and receipt lines come from its DoTransaction,
''' which raises a "C" receipt event, then an "R" receipt event, and then the transaction event.
''' Some clicks run under de-DE, where the comma is the decimal separator, to check how Form1 reads
''' amounts.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Searches child containers too and takes the first match, so a missing name throws
    ''' IndexOutOfRangeException and a control of another type throws InvalidCastException.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal form As Form1, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Showing the form raises its Load event, so any setup Form1 does there has run before a test
    ''' reads the controls.
    ''' </summary>
    Private Shared Function Shown() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Private Shared Sub ClickDoTxnIn(ByVal form As Form1, ByVal cultureName As String)
        ' Saves the thread culture so that the Finally block can restore it even if the click
        ' throws, keeping later tests on the culture they started with.
        Dim culture = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(cultureName)
        Try
            Find(Of Button)(form, "btnDoTxn").PerformClick()
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub StartsWithPurchaseCashoutAndItsAmounts()
        Using form = Shown()
            Assert.True(Find(Of RadioButton)(form, "rbPurchaseCash").Checked)
            Assert.Equal("1.08", Find(Of TextBox)(form, "txtAmtPurchase").Text)
            Assert.True(Find(Of TextBox)(form, "txtAmtPurchase").Enabled)
            Assert.Equal("0.00", Find(Of TextBox)(form, "txtAmtCashout").Text)
            Assert.True(Find(Of TextBox)(form, "txtAmtCashout").Enabled)
            Assert.Equal("1.00", Find(Of TextBox)(form, "txtAmtRefund").Text)
            Assert.False(Find(Of TextBox)(form, "txtAmtRefund").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SwitchingTypeEnablesOnlyItsAmounts()
        Using form = Shown()
            Find(Of RadioButton)(form, "rbRefund").Checked = True
            Assert.True(Find(Of TextBox)(form, "txtAmtRefund").Enabled)
            Assert.True(Find(Of Label)(form, "lblAmtRefund").Enabled)
            Assert.False(Find(Of TextBox)(form, "txtAmtPurchase").Enabled)
            Assert.False(Find(Of Label)(form, "lblAmtPurchase").Enabled)
            Assert.False(Find(Of TextBox)(form, "txtAmtCashout").Enabled)
            Assert.False(Find(Of Label)(form, "lblAmtCashout").Enabled)

            Find(Of RadioButton)(form, "rbPurchaseCash").Checked = True
            Assert.False(Find(Of TextBox)(form, "txtAmtRefund").Enabled)
            Assert.True(Find(Of TextBox)(form, "txtAmtPurchase").Enabled)
            Assert.True(Find(Of TextBox)(form, "txtAmtCashout").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PurchaseWithCashoutIsApprovedAndNothingToPayIsDeclined()
        Using form = Shown()
            ' Purchase stays at its default of 1.08, so the stub sees 1.08 plus 0.50 in cash, a
            ' positive total, and approves with code 00.
            Find(Of TextBox)(form, "txtAmtCashout").Text = "0.50"
            Find(Of Button)(form, "btnDoTxn").PerformClick()
            Assert.Equal("TRUE", Find(Of TextBox)(form, "txtRespSuccess").Text)
            Assert.Equal(Color.LimeGreen, Find(Of TextBox)(form, "txtRespSuccess").BackColor)
            Assert.Equal("00", Find(Of TextBox)(form, "txtRespCode").Text)
            Dim receipts As String = Find(Of TextBox)(form, "txtReceipts").Text
            ' The stub raises the "C" receipt before the "R" one, so the receipts box opens with
            ' the customer label and only then holds the receipt lines.
            Assert.StartsWith("Customer Receipt" & vbCrLf, receipts)
            Assert.Contains("1.08", receipts)
            Assert.Contains("0.50", receipts)

            ' A zero purchase with zero cash fails the stub's test that the total is above 0,
            ' which gives code 13 rather than 00.
            Find(Of TextBox)(form, "txtAmtPurchase").Text = "0.00"
            Find(Of TextBox)(form, "txtAmtCashout").Text = "0.00"
            Find(Of Button)(form, "btnDoTxn").PerformClick()
            Assert.Equal("FALSE", Find(Of TextBox)(form, "txtRespSuccess").Text)
            Assert.Equal(Color.Red, Find(Of TextBox)(form, "txtRespSuccess").BackColor)
            Assert.NotEqual("00", Find(Of TextBox)(form, "txtRespCode").Text)

            Find(Of TextBox)(form, "txtAmtPurchase").Text = "1.08"
            Find(Of TextBox)(form, "txtAmtCashout").Text = "0.50"
            ' Under de-DE the period is a group separator, so a current-culture parse would read
            ' "1.08" as 108; expecting 1.08D shows that Form1 reads the amount without the current
            ' culture.
            ClickDoTxnIn(form, "de-DE")
            Assert.Equal(1.08D, Find(Of AxCSDEFTLib.AxCsdEft)(form, "axCsdEft").AmtPurchase)
            Assert.Equal(0.5D, Find(Of AxCSDEFTLib.AxCsdEft)(form, "axCsdEft").AmtCash)
        End Using
    End Sub

    <Fact>
    Public Sub RefundSendsTheRefundAmount()
        Using form = Shown()
            Find(Of RadioButton)(form, "rbRefund").Checked = True
            ' The stub reads a refund from AmtPurchase, so this test expects the refund box, not
            ' the purchase box, to be sent there.
            Find(Of TextBox)(form, "txtAmtRefund").Text = "2.00"
            Find(Of Button)(form, "btnDoTxn").PerformClick()
            Assert.Equal("TRUE", Find(Of TextBox)(form, "txtRespSuccess").Text)
            Assert.Equal("00", Find(Of TextBox)(form, "txtRespCode").Text)
            Assert.Contains("REFUND 2.00", Find(Of TextBox)(form, "txtReceipts").Text)
            ' The purchase box still holds 1.08, so the absence of that value shows that its
            ' amount reached neither the terminal nor the receipt.
            Assert.DoesNotContain("1.08", Find(Of TextBox)(form, "txtReceipts").Text)

            ClickDoTxnIn(form, "de-DE")
            Assert.Equal(2D, Find(Of AxCSDEFTLib.AxCsdEft)(form, "axCsdEft").AmtPurchase)
        End Using
    End Sub

    <Fact>
    Public Sub EachReceiptTypeAppendsItsText()
        Using form = Shown()
            Dim terminal = Find(Of AxCSDEFTLib.AxCsdEft)(form, "axCsdEft")
            terminal.Receipt = "the receipt"
            ' Raises each event directly with no transaction, so the expected text depends only on
            ' how Form1 handles each receipt type.
            For Each receiptType In New String() {"R", "C", "M", "S", "L", "A", "X", ""}
                terminal.RaiseOnPrintReceiptEvent(terminal, New AxCSDEFTLib._DCsdEftEvents_PrintReceiptEventEvent(receiptType))
            Next
            ' "R" appends the terminal's Receipt, each other type appends its own label and "X"
            ' appends the unknown label; the final empty element means the text ends with a CrLf.
            Assert.Equal(String.Join(vbCrLf, "the receipt", "Customer Receipt", "Merchant Receipt", "Settlement Receipt",
                                     "Logon Receipt", "Audit Receipt", "Unknown Receipt", ""),
                         Find(Of TextBox)(form, "txtReceipts").Text)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyAmountSendsNoTransaction()
        Using form = Shown()
            Find(Of TextBox)(form, "txtAmtPurchase").Text = ""
            ' The empty amount fails to parse and the exception comes out of PerformClick.
            Assert.Throws(Of FormatException)(Sub() Find(Of Button)(form, "btnDoTxn").PerformClick())
            ' These boxes are still empty afterwards, which shows that the parse failed before any
            ' result was written, so no transaction ran.
            Assert.Equal("", Find(Of TextBox)(form, "txtRespSuccess").Text)
            Assert.Equal("", Find(Of TextBox)(form, "txtRespCode").Text)
            Assert.Equal("", Find(Of TextBox)(form, "txtRespText").Text)
        End Using
    End Sub
End Class
