' Stand-in for the payment terminal and its ActiveX control (AxCSDEFTLib.AxCsdEft), which are a
' device and cannot be had here. It holds only the members that Form1 uses and does the terminal's
' part of a transaction from the values set: it approves or declines, builds the receipt and raises
' the control's events.
Namespace AxCSDEFTLib

    Public Class _DCsdEftEvents_PrintReceiptEventEvent
        Public receiptType As String

        Public Sub New(ByVal receiptType As String)
            Me.receiptType = receiptType
        End Sub
    End Class

    ''' <summary>
    ''' Derives from Control, unlike a generated ActiveX wrapper, which derives from AxHost, so no
    ''' ActiveX control is hosted and BeginInit and EndInit here are empty.
    ''' </summary>
    Public Class AxCsdEft
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event PrintReceiptEvent(ByVal sender As Object, ByVal e As _DCsdEftEvents_PrintReceiptEventEvent)
        Public Event TransactionEvent As System.EventHandler

        Public Property CutReceipt As Boolean
        Public Property ReceiptAutoPrint As Boolean
        Public Property TxnRef As String
        Public Property TxnType As String
        Public Property AmtPurchase As Decimal
        Public Property AmtCash As Decimal
        Public Property Receipt As String
        Public Property Success As Boolean
        Public Property ResponseCode As String
        Public Property ResponseText As String
        ''' <summary>
        ''' Only a stored value in this stub, whereas on AxHost OcxState gets or sets the hosted
        ''' control's persisted state.
        ''' </summary>
        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub DoTransaction()
            Dim lines As New System.Collections.Generic.List(Of String)
            Select Case TxnType
                Case "P"
                    lines.Add("PURCHASE")
                    lines.Add("REF " & TxnRef)
                    lines.Add("PURCHASE " & AmtPurchase.ToString("0.00"))
                    lines.Add("CASH " & AmtCash.ToString("0.00"))
                    Success = AmtPurchase >= 0 AndAlso AmtCash >= 0 AndAlso AmtPurchase + AmtCash > 0
                Case "R"
                    lines.Add("REFUND")
                    lines.Add("REF " & TxnRef)
                    lines.Add("REFUND " & AmtPurchase.ToString("0.00"))
                    Success = AmtPurchase > 0
                Case Else
                    lines.Add("TXN TYPE " & TxnType)
                    Success = False
            End Select

            If Success Then
                ResponseCode = "00"
                ResponseText = "APPROVED"
            ElseIf TxnType = "P" OrElse TxnType = "R" Then
                ResponseCode = "13"
                ResponseText = "INVALID AMOUNT"
            Else
                ResponseCode = "12"
                ResponseText = "INVALID TXN TYPE"
            End If
            lines.Add(ResponseCode & " " & ResponseText)
            Receipt = String.Join(ControlChars.CrLf, lines)

            RaiseOnPrintReceiptEvent(Me, New _DCsdEftEvents_PrintReceiptEventEvent("C"))
            RaiseOnPrintReceiptEvent(Me, New _DCsdEftEvents_PrintReceiptEventEvent("R"))
            RaiseOnTransactionEvent(Me, System.EventArgs.Empty)
        End Sub

        Public Sub RaiseOnPrintReceiptEvent(ByVal sender As Object, ByVal e As _DCsdEftEvents_PrintReceiptEventEvent)
            RaiseEvent PrintReceiptEvent(sender, e)
        End Sub

        Public Sub RaiseOnTransactionEvent(ByVal sender As Object, ByVal e As System.EventArgs)
            RaiseEvent TransactionEvent(sender, e)
        End Sub
    End Class

End Namespace
