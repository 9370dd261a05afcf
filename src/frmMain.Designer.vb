Option Strict On
Option Explicit On 
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnGetSituation = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQuantityPerUnit = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUnitsInStock = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUnitsOnOrder = New System.Windows.Forms.TextBox()
        Me.nudAddedUnits = New System.Windows.Forms.NumericUpDown()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.nudAddedUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(104, 8)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(72, 21)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Text = ""
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Codice prodotto:"
        '
        'btnGetSituation
        '
        Me.btnGetSituation.Location = New System.Drawing.Point(184, 8)
        Me.btnGetSituation.Name = "btnGetSituation"
        Me.btnGetSituation.TabIndex = 2
        Me.btnGetSituation.Text = "Situazione"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Descrizione:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(104, 40)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(264, 21)
        Me.txtName.TabIndex = 3
        Me.txtName.Text = ""
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Aspetto esteriore:"
        '
        'txtQuantityPerUnit
        '
        Me.txtQuantityPerUnit.Location = New System.Drawing.Point(104, 64)
        Me.txtQuantityPerUnit.Name = "txtQuantityPerUnit"
        Me.txtQuantityPerUnit.Size = New System.Drawing.Size(264, 21)
        Me.txtQuantityPerUnit.TabIndex = 5
        Me.txtQuantityPerUnit.Text = ""
        Me.txtQuantityPerUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Prezzo unitario:"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Location = New System.Drawing.Point(104, 88)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(264, 21)
        Me.txtUnitPrice.TabIndex = 7
        Me.txtUnitPrice.Text = ""
        Me.txtUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Disponibilità:"
        '
        'txtUnitsInStock
        '
        Me.txtUnitsInStock.Location = New System.Drawing.Point(104, 112)
        Me.txtUnitsInStock.Name = "txtUnitsInStock"
        Me.txtUnitsInStock.Size = New System.Drawing.Size(264, 21)
        Me.txtUnitsInStock.TabIndex = 9
        Me.txtUnitsInStock.Text = ""
        Me.txtUnitsInStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Ordinato:"
        '
        'txtUnitsOnOrder
        '
        Me.txtUnitsOnOrder.Location = New System.Drawing.Point(104, 136)
        Me.txtUnitsOnOrder.Name = "txtUnitsOnOrder"
        Me.txtUnitsOnOrder.Size = New System.Drawing.Size(80, 21)
        Me.txtUnitsOnOrder.TabIndex = 11
        Me.txtUnitsOnOrder.Text = ""
        Me.txtUnitsOnOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAddedUnits
        '
        Me.nudAddedUnits.Location = New System.Drawing.Point(248, 136)
        Me.nudAddedUnits.Name = "nudAddedUnits"
        Me.nudAddedUnits.Size = New System.Drawing.Size(80, 21)
        Me.nudAddedUnits.TabIndex = 13
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(288, 184)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 24)
        Me.btnUpdate.TabIndex = 14
        Me.btnUpdate.Text = "Aggiorna"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(192, 141)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Aggiungi:"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(376, 213)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.btnUpdate, Me.nudAddedUnits, Me.Label6, Me.txtUnitsOnOrder, Me.Label5, Me.txtUnitsInStock, Me.Label4, Me.txtUnitPrice, Me.Label3, Me.txtQuantityPerUnit, Me.Label2, Me.txtName, Me.btnGetSituation, Me.Label1, Me.txtCode})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMain"
        Me.Text = "Situazione prodotto"
        CType(Me.nudAddedUnits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents nudAddedUnits As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtUnitsOnOrder As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitsInStock As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantityPerUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnGetSituation As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
