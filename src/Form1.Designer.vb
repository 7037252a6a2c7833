Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents txtRespText As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents txtRespCode As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents btnDoTxn As System.Windows.Forms.Button
    Friend WithEvents txtRespSuccess As System.Windows.Forms.TextBox
    Friend WithEvents axCsdEft As AxCSDEFTLib.AxCsdEft
    Friend WithEvents txtReceipts As System.Windows.Forms.TextBox
    Friend WithEvents lblAmtRefund As System.Windows.Forms.Label
    Friend WithEvents txtAmtRefund As System.Windows.Forms.TextBox
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRefund As System.Windows.Forms.RadioButton
    Friend WithEvents rbPurchaseCash As System.Windows.Forms.RadioButton
    Friend WithEvents lblAmtCashout As System.Windows.Forms.Label
    Friend WithEvents txtAmtCashout As System.Windows.Forms.TextBox
    Friend WithEvents lblAmtPurchase As System.Windows.Forms.Label
    Friend WithEvents txtAmtPurchase As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.label6 = New System.Windows.Forms.Label
        Me.txtRespText = New System.Windows.Forms.TextBox
        Me.label4 = New System.Windows.Forms.Label
        Me.txtRespCode = New System.Windows.Forms.TextBox
        Me.label5 = New System.Windows.Forms.Label
        Me.btnDoTxn = New System.Windows.Forms.Button
        Me.txtRespSuccess = New System.Windows.Forms.TextBox
        Me.axCsdEft = New AxCSDEFTLib.AxCsdEft
        Me.txtReceipts = New System.Windows.Forms.TextBox
        Me.lblAmtRefund = New System.Windows.Forms.Label
        Me.txtAmtRefund = New System.Windows.Forms.TextBox
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.rbRefund = New System.Windows.Forms.RadioButton
        Me.rbPurchaseCash = New System.Windows.Forms.RadioButton
        Me.lblAmtCashout = New System.Windows.Forms.Label
        Me.txtAmtCashout = New System.Windows.Forms.TextBox
        Me.lblAmtPurchase = New System.Windows.Forms.Label
        Me.txtAmtPurchase = New System.Windows.Forms.TextBox
        CType(Me.axCsdEft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(12, 330)
        Me.label6.Name = "label6"
        Me.label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.label6.TabIndex = 31
        Me.label6.Text = "Response Text"
        '
        'txtRespText
        '
        Me.txtRespText.Location = New System.Drawing.Point(116, 330)
        Me.txtRespText.Name = "txtRespText"
        Me.txtRespText.Size = New System.Drawing.Size(136, 20)
        Me.txtRespText.TabIndex = 30
        Me.txtRespText.Text = ""
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(12, 306)
        Me.label4.Name = "label4"
        Me.label4.TabIndex = 29
        Me.label4.Text = "Response Code"
        '
        'txtRespCode
        '
        Me.txtRespCode.Location = New System.Drawing.Point(116, 306)
        Me.txtRespCode.Name = "txtRespCode"
        Me.txtRespCode.Size = New System.Drawing.Size(136, 20)
        Me.txtRespCode.TabIndex = 28
        Me.txtRespCode.Text = ""
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(12, 282)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(104, 23)
        Me.label5.TabIndex = 27
        Me.label5.Text = "Response Success"
        '
        'btnDoTxn
        '
        Me.btnDoTxn.Location = New System.Drawing.Point(12, 194)
        Me.btnDoTxn.Name = "btnDoTxn"
        Me.btnDoTxn.Size = New System.Drawing.Size(104, 32)
        Me.btnDoTxn.TabIndex = 25
        Me.btnDoTxn.Text = "Do Txn"
        '
        'txtRespSuccess
        '
        Me.txtRespSuccess.Location = New System.Drawing.Point(116, 282)
        Me.txtRespSuccess.Name = "txtRespSuccess"
        Me.txtRespSuccess.Size = New System.Drawing.Size(136, 20)
        Me.txtRespSuccess.TabIndex = 26
        Me.txtRespSuccess.Text = ""
        '
        'axCsdEft
        '
        Me.axCsdEft.Enabled = True
        Me.axCsdEft.Location = New System.Drawing.Point(124, 194)
        Me.axCsdEft.Name = "axCsdEft"
        Me.axCsdEft.OcxState = CType(resources.GetObject("axCsdEft.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axCsdEft.Size = New System.Drawing.Size(32, 32)
        Me.axCsdEft.TabIndex = 16
        '
        'txtReceipts
        '
        Me.txtReceipts.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtReceipts.AutoSize = False
        Me.txtReceipts.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReceipts.Location = New System.Drawing.Point(260, 18)
        Me.txtReceipts.Multiline = True
        Me.txtReceipts.Name = "txtReceipts"
        Me.txtReceipts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReceipts.Size = New System.Drawing.Size(192, 336)
        Me.txtReceipts.TabIndex = 24
        Me.txtReceipts.Text = ""
        '
        'lblAmtRefund
        '
        Me.lblAmtRefund.Enabled = False
        Me.lblAmtRefund.Location = New System.Drawing.Point(12, 154)
        Me.lblAmtRefund.Name = "lblAmtRefund"
        Me.lblAmtRefund.TabIndex = 23
        Me.lblAmtRefund.Text = "Amount Refund"
        '
        'txtAmtRefund
        '
        Me.txtAmtRefund.Enabled = False
        Me.txtAmtRefund.Location = New System.Drawing.Point(116, 154)
        Me.txtAmtRefund.Name = "txtAmtRefund"
        Me.txtAmtRefund.Size = New System.Drawing.Size(88, 20)
        Me.txtAmtRefund.TabIndex = 22
        Me.txtAmtRefund.Text = "1.00"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.rbRefund)
        Me.groupBox1.Controls.Add(Me.rbPurchaseCash)
        Me.groupBox1.Location = New System.Drawing.Point(12, 18)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(192, 80)
        Me.groupBox1.TabIndex = 21
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Transaction Type"
        '
        'rbRefund
        '
        Me.rbRefund.Location = New System.Drawing.Point(8, 48)
        Me.rbRefund.Name = "rbRefund"
        Me.rbRefund.TabIndex = 1
        Me.rbRefund.Text = "Refund"
        '
        'rbPurchaseCash
        '
        Me.rbPurchaseCash.Checked = True
        Me.rbPurchaseCash.Location = New System.Drawing.Point(8, 24)
        Me.rbPurchaseCash.Name = "rbPurchaseCash"
        Me.rbPurchaseCash.Size = New System.Drawing.Size(136, 24)
        Me.rbPurchaseCash.TabIndex = 0
        Me.rbPurchaseCash.TabStop = True
        Me.rbPurchaseCash.Text = "Purchase\Cashout"
        '
        'lblAmtCashout
        '
        Me.lblAmtCashout.Location = New System.Drawing.Point(12, 130)
        Me.lblAmtCashout.Name = "lblAmtCashout"
        Me.lblAmtCashout.TabIndex = 20
        Me.lblAmtCashout.Text = "Amount Cashout"
        '
        'txtAmtCashout
        '
        Me.txtAmtCashout.Location = New System.Drawing.Point(116, 130)
        Me.txtAmtCashout.Name = "txtAmtCashout"
        Me.txtAmtCashout.Size = New System.Drawing.Size(88, 20)
        Me.txtAmtCashout.TabIndex = 19
        Me.txtAmtCashout.Text = "0.00"
        '
        'lblAmtPurchase
        '
        Me.lblAmtPurchase.Location = New System.Drawing.Point(12, 106)
        Me.lblAmtPurchase.Name = "lblAmtPurchase"
        Me.lblAmtPurchase.TabIndex = 18
        Me.lblAmtPurchase.Text = "Amount Purchase"
        '
        'txtAmtPurchase
        '
        Me.txtAmtPurchase.Location = New System.Drawing.Point(116, 106)
        Me.txtAmtPurchase.Name = "txtAmtPurchase"
        Me.txtAmtPurchase.Size = New System.Drawing.Size(88, 20)
        Me.txtAmtPurchase.TabIndex = 17
        Me.txtAmtPurchase.Text = "1.08"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 373)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.txtRespText)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.txtRespCode)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.btnDoTxn)
        Me.Controls.Add(Me.txtRespSuccess)
        Me.Controls.Add(Me.axCsdEft)
        Me.Controls.Add(Me.txtReceipts)
        Me.Controls.Add(Me.lblAmtRefund)
        Me.Controls.Add(Me.txtAmtRefund)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.lblAmtCashout)
        Me.Controls.Add(Me.txtAmtCashout)
        Me.Controls.Add(Me.lblAmtPurchase)
        Me.Controls.Add(Me.txtAmtPurchase)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.axCsdEft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
