Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The ActiveX terminal control needs the UI thread to be a single-threaded apartment, so this
    ''' attribute must stay on Main.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()

        Application.Run(New Form1())
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AxCsdEft1_SelfTestEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnDoTxn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoTxn.Click

        '// Set PC end settings for example purposes
        With axCsdEft
            .CutReceipt = False
            .ReceiptAutoPrint = False

            .TxnRef = "1"

            '// Check if purchase\cashout selected
            If rbPurchaseCash.Checked Then
                .TxnType = "P"
                ' Decimal.Parse reads a dot as the decimal point whatever the culture, and throws on
                ' empty or non-numeric text, so DoTransaction is not reached.
                .AmtPurchase = Decimal.Parse(txtAmtPurchase.Text, System.Globalization.CultureInfo.InvariantCulture)
                .AmtCash = Decimal.Parse(txtAmtCashout.Text, System.Globalization.CultureInfo.InvariantCulture)
            Else
                '// Refund selected
                .TxnType = "R"
                .AmtPurchase = Decimal.Parse(txtAmtRefund.Text, System.Globalization.CultureInfo.InvariantCulture)
            End If

            '// do transaction
            .DoTransaction()

        End With
    End Sub

    Private Sub axCsdEft_PrintReceiptEvent(ByVal sender As Object, ByVal e As AxCSDEFTLib._DCsdEftEvents_PrintReceiptEventEvent) Handles axCsdEft.PrintReceiptEvent
        ' An empty receipt type means nothing is appended at all, not even the "Unknown Receipt"
        ' line.
        If e.receiptType.Length < 1 Then
            Exit Sub
        End If

        ' Each line ends in CrLf, as a multiline TextBox breaks lines only on CrLf, not on a bare Lf.
        '// Now get the type of receipt and print it to the textbox
        Select Case e.receiptType
            ' Only type "R" reads the receipt text from the control; the other types append only a
            ' heading.
            Case "R"
                '// normal receipt
                txtReceipts.Text += axCsdEft.Receipt & ControlChars.CrLf
            Case "C"
                '// Customer receipt
                txtReceipts.Text += "Customer Receipt" & ControlChars.CrLf
            Case "M"
                '// Merchant receipt
                txtReceipts.Text += "Merchant Receipt" & ControlChars.CrLf
            Case "S"
                '// Settlement receipt
                txtReceipts.Text += "Settlement Receipt" & ControlChars.CrLf
            Case "L"
                '// Logon receipt
                txtReceipts.Text += "Logon Receipt" & ControlChars.CrLf
            Case "A"
                '// Audit receipt
                txtReceipts.Text += "Audit Receipt" & ControlChars.CrLf
            Case Else
                '// Display erroneous value
                txtReceipts.Text += "Unknown Receipt" & ControlChars.CrLf
        End Select
    End Sub

    Private Sub axCsdEft_TransactionEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles axCsdEft.TransactionEvent

        '// Transaction completed
        '// Get any transaction specific information

        '// Check if successful or not
        If axCsdEft.Success Then
            txtRespSuccess.Text = "TRUE"
            txtRespSuccess.BackColor = System.Drawing.Color.LimeGreen
        Else
            txtRespSuccess.Text = "FALSE"
            txtRespSuccess.BackColor = System.Drawing.Color.Red
        End If

        txtRespCode.Text = axCsdEft.ResponseCode
        txtRespText.Text = axCsdEft.ResponseText

    End Sub

    ''' <summary>
    ''' This reads rbPurchaseCash.Checked rather than the sender, so both radio events give the same
    ''' result. The designer's initial states match Purchase\Cashout being checked.
    ''' </summary>
    Private Sub ControlCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '// Some form enahncements
        '// purchase\cashout enabled only if rbPurchaseCash is checked
        '// refund enabled only if rbRefund is checked
        Dim purchaseCashout As Boolean = rbPurchaseCash.Checked

        txtAmtCashout.Enabled = purchaseCashout
        lblAmtCashout.Enabled = purchaseCashout
        txtAmtPurchase.Enabled = purchaseCashout
        lblAmtPurchase.Enabled = purchaseCashout

        txtAmtRefund.Enabled = Not purchaseCashout
        lblAmtRefund.Enabled = Not purchaseCashout
    End Sub

    Private Sub rbPurchaseCash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPurchaseCash.CheckedChanged
        ControlCheckedChanged(sender, e)
    End Sub

    Private Sub rbRefund_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRefund.CheckedChanged
        ControlCheckedChanged(sender, e)
    End Sub
End Class
