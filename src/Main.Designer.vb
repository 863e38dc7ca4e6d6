<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel
        Me.wBrowser = New System.Windows.Forms.WebBrowser
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPageSetUp = New System.Windows.Forms.Button
        Me.btnGo = New System.Windows.Forms.Button
        Me.txtPostalCity = New System.Windows.Forms.TextBox
        Me.txtPostalCode = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnSetDefault = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDefaultPostalCity = New System.Windows.Forms.TextBox
        Me.txtDefaultZipCode = New System.Windows.Forms.TextBox
        Me.txtDefaultAddress = New System.Windows.Forms.TextBox
        Me.tlpMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Controls.Add(Me.wBrowser, 0, 1)
        Me.tlpMain.Controls.Add(Me.Panel1, 0, 2)
        Me.tlpMain.Controls.Add(Me.Panel2, 0, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tlpMain.Size = New System.Drawing.Size(821, 547)
        Me.tlpMain.TabIndex = 0
        '
        'wBrowser
        '
        Me.tlpMain.SetColumnSpan(Me.wBrowser, 2)
        Me.wBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wBrowser.Location = New System.Drawing.Point(3, 77)
        Me.wBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wBrowser.Name = "wBrowser"
        Me.wBrowser.Size = New System.Drawing.Size(815, 385)
        Me.wBrowser.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlpMain.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnPrint)
        Me.Panel1.Controls.Add(Me.btnPageSetUp)
        Me.Panel1.Controls.Add(Me.btnGo)
        Me.Panel1.Controls.Add(Me.txtPostalCity)
        Me.Panel1.Controls.Add(Me.txtPostalCode)
        Me.Panel1.Controls.Add(Me.txtAddress)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 468)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(815, 76)
        Me.Panel1.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(725, 19)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 41)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Fechar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(577, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 41)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "&Imprimir"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnPageSetUp
        '
        Me.btnPageSetUp.Location = New System.Drawing.Point(489, 19)
        Me.btnPageSetUp.Name = "btnPageSetUp"
        Me.btnPageSetUp.Size = New System.Drawing.Size(80, 41)
        Me.btnPageSetUp.TabIndex = 7
        Me.btnPageSetUp.Text = "Página"
        Me.btnPageSetUp.UseVisualStyleBackColor = True
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(403, 19)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(80, 41)
        Me.btnGo.TabIndex = 6
        Me.btnGo.Text = "&Ir..."
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'txtPostalCity
        '
        Me.txtPostalCity.Location = New System.Drawing.Point(235, 38)
        Me.txtPostalCity.Name = "txtPostalCity"
        Me.txtPostalCity.Size = New System.Drawing.Size(150, 22)
        Me.txtPostalCity.TabIndex = 5
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(89, 38)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(67, 22)
        Me.txtPostalCode.TabIndex = 4
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(89, 10)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(296, 22)
        Me.txtAddress.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(162, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Cidade :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Cód. Postal :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Endereço:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlpMain.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.btnSetDefault)
        Me.Panel2.Controls.Add(Me.txtDefaultPostalCity)
        Me.Panel2.Controls.Add(Me.txtDefaultZipCode)
        Me.Panel2.Controls.Add(Me.txtDefaultAddress)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(815, 68)
        Me.Panel2.TabIndex = 2
        '
        'btnSetDefault
        '
        Me.btnSetDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetDefault.Location = New System.Drawing.Point(725, 10)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(80, 41)
        Me.btnSetDefault.TabIndex = 6
        Me.btnSetDefault.Text = "&Definir"
        Me.btnSetDefault.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(241, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 14)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Cidade Padrão :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Cod. Postal Padrão"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 14)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Endereço Padrão :"
        '
        'txtDefaultPostalCity
        '
        Me.txtDefaultPostalCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MyPostalCity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDefaultPostalCity.Location = New System.Drawing.Point(367, 34)
        Me.txtDefaultPostalCity.Name = "txtDefaultPostalCity"
        Me.txtDefaultPostalCity.Size = New System.Drawing.Size(202, 22)
        Me.txtDefaultPostalCity.TabIndex = 5
        Me.txtDefaultPostalCity.Text = My.MySettings.Default.MyPostalCity
        '
        'txtDefaultZipCode
        '
        Me.txtDefaultZipCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MyPostalCode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDefaultZipCode.Location = New System.Drawing.Point(135, 34)
        Me.txtDefaultZipCode.Name = "txtDefaultZipCode"
        Me.txtDefaultZipCode.Size = New System.Drawing.Size(100, 22)
        Me.txtDefaultZipCode.TabIndex = 4
        Me.txtDefaultZipCode.Text = My.MySettings.Default.MyPostalCode
        '
        'txtDefaultAddress
        '
        Me.txtDefaultAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MyAddress", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDefaultAddress.Location = New System.Drawing.Point(135, 6)
        Me.txtDefaultAddress.Name = "txtDefaultAddress"
        Me.txtDefaultAddress.Size = New System.Drawing.Size(434, 22)
        Me.txtDefaultAddress.TabIndex = 3
        Me.txtDefaultAddress.Text = My.MySettings.Default.MyAddress
        '
        'Main
        '
        Me.AcceptButton = Me.btnGo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(821, 547)
        Me.Controls.Add(Me.tlpMain)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exemplo de Uso do Google Maps sem API"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tlpMain.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents wBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPageSetUp As System.Windows.Forms.Button
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents txtPostalCity As System.Windows.Forms.TextBox
    Friend WithEvents txtPostalCode As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDefaultPostalCity As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDefaultAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSetDefault As System.Windows.Forms.Button
End Class
