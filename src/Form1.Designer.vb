<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.checkBoxPlay = New System.Windows.Forms.CheckBox()
        Me.checkBoxPause = New System.Windows.Forms.CheckBox()
        Me.checkBoxRecord = New System.Windows.Forms.CheckBox()
        Me.buttonVFOAVFOB = New System.Windows.Forms.Button()
        Me.buttonVFOB = New System.Windows.Forms.Button()
        Me.buttonPTTOFF = New System.Windows.Forms.Button()
        Me.buttonPTTON = New System.Windows.Forms.Button()
        Me.buttonVFOA = New System.Windows.Forms.Button()
        Me.buttonAssociate = New System.Windows.Forms.Button()
        Me.buttonWrite = New System.Windows.Forms.Button()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.textBoxSQL = New System.Windows.Forms.TextBox()
        Me.textBoxSignal = New System.Windows.Forms.TextBox()
        Me.textBoxSplit = New System.Windows.Forms.TextBox()
        Me.textBoxFilter = New System.Windows.Forms.TextBox()
        Me.Modo = New System.Windows.Forms.TextBox()
        Me.Freq = New System.Windows.Forms.TextBox()
        Me.buttonRead = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'checkBoxPlay
        '
        Me.checkBoxPlay.Appearance = System.Windows.Forms.Appearance.Button
        Me.checkBoxPlay.AutoSize = True
        Me.checkBoxPlay.Location = New System.Drawing.Point(213, 379)
        Me.checkBoxPlay.Name = "checkBoxPlay"
        Me.checkBoxPlay.Size = New System.Drawing.Size(37, 23)
        Me.checkBoxPlay.TabIndex = 57
        Me.checkBoxPlay.Text = "Play"
        Me.checkBoxPlay.UseVisualStyleBackColor = True
        '
        'checkBoxPause
        '
        Me.checkBoxPause.Appearance = System.Windows.Forms.Appearance.Button
        Me.checkBoxPause.AutoSize = True
        Me.checkBoxPause.Location = New System.Drawing.Point(132, 379)
        Me.checkBoxPause.Name = "checkBoxPause"
        Me.checkBoxPause.Size = New System.Drawing.Size(47, 23)
        Me.checkBoxPause.TabIndex = 58
        Me.checkBoxPause.Text = "Pause"
        Me.checkBoxPause.UseVisualStyleBackColor = True
        '
        'checkBoxRecord
        '
        Me.checkBoxRecord.Appearance = System.Windows.Forms.Appearance.Button
        Me.checkBoxRecord.AutoSize = True
        Me.checkBoxRecord.Location = New System.Drawing.Point(51, 379)
        Me.checkBoxRecord.Name = "checkBoxRecord"
        Me.checkBoxRecord.Size = New System.Drawing.Size(52, 23)
        Me.checkBoxRecord.TabIndex = 59
        Me.checkBoxRecord.Text = "Record"
        Me.checkBoxRecord.UseVisualStyleBackColor = True
        '
        'buttonVFOAVFOB
        '
        Me.buttonVFOAVFOB.Location = New System.Drawing.Point(213, 298)
        Me.buttonVFOAVFOB.Name = "buttonVFOAVFOB"
        Me.buttonVFOAVFOB.Size = New System.Drawing.Size(114, 23)
        Me.buttonVFOAVFOB.TabIndex = 53
        Me.buttonVFOAVFOB.Text = "VFO A = VFO B"
        Me.buttonVFOAVFOB.UseVisualStyleBackColor = True
        '
        'buttonVFOB
        '
        Me.buttonVFOB.Location = New System.Drawing.Point(132, 298)
        Me.buttonVFOB.Name = "buttonVFOB"
        Me.buttonVFOB.Size = New System.Drawing.Size(75, 23)
        Me.buttonVFOB.TabIndex = 52
        Me.buttonVFOB.Text = "VFO B"
        Me.buttonVFOB.UseVisualStyleBackColor = True
        '
        'buttonPTTOFF
        '
        Me.buttonPTTOFF.Location = New System.Drawing.Point(132, 338)
        Me.buttonPTTOFF.Name = "buttonPTTOFF"
        Me.buttonPTTOFF.Size = New System.Drawing.Size(75, 23)
        Me.buttonPTTOFF.TabIndex = 54
        Me.buttonPTTOFF.Text = "PTT OFF"
        Me.buttonPTTOFF.UseVisualStyleBackColor = True
        '
        'buttonPTTON
        '
        Me.buttonPTTON.Location = New System.Drawing.Point(51, 338)
        Me.buttonPTTON.Name = "buttonPTTON"
        Me.buttonPTTON.Size = New System.Drawing.Size(75, 23)
        Me.buttonPTTON.TabIndex = 56
        Me.buttonPTTON.Text = "PTT ON"
        Me.buttonPTTON.UseVisualStyleBackColor = True
        '
        'buttonVFOA
        '
        Me.buttonVFOA.Location = New System.Drawing.Point(51, 298)
        Me.buttonVFOA.Name = "buttonVFOA"
        Me.buttonVFOA.Size = New System.Drawing.Size(75, 23)
        Me.buttonVFOA.TabIndex = 55
        Me.buttonVFOA.Text = "VFO A"
        Me.buttonVFOA.UseVisualStyleBackColor = True
        '
        'buttonAssociate
        '
        Me.buttonAssociate.Location = New System.Drawing.Point(70, 8)
        Me.buttonAssociate.Name = "buttonAssociate"
        Me.buttonAssociate.Size = New System.Drawing.Size(153, 23)
        Me.buttonAssociate.TabIndex = 51
        Me.buttonAssociate.Text = "Associate this form to CatBkt"
        Me.buttonAssociate.UseVisualStyleBackColor = True
        '
        'buttonWrite
        '
        Me.buttonWrite.Location = New System.Drawing.Point(181, 48)
        Me.buttonWrite.Name = "buttonWrite"
        Me.buttonWrite.Size = New System.Drawing.Size(105, 23)
        Me.buttonWrite.TabIndex = 50
        Me.buttonWrite.Text = "Write RTX"
        Me.buttonWrite.UseVisualStyleBackColor = True
        '
        'buttonExit
        '
        Me.buttonExit.Location = New System.Drawing.Point(100, 422)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(153, 23)
        Me.buttonExit.TabIndex = 49
        Me.buttonExit.Text = "Exit and Close also CatBkt"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(131, 121)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(260, 73)
        Me.label5.TabIndex = 47
        Me.label5.Text = "Mode : 1=LSB 2=USB 3=AM 4=CW 5=RTTY 6=FM 7=WFM 8=CW-R 9=RTTY-R 10=AMS 11=PKTLSB 1" & _
            "2=PKTUSB 13=PKTFM 14=ECSSUSB 15=ECSSLSB 16=FAX 17=SAM 18=SAL 19=SAH 20=DSB"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(142, 254)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(28, 13)
        Me.label8.TabIndex = 48
        Me.label8.Text = "SQL"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(31, 254)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(36, 13)
        Me.label7.TabIndex = 43
        Me.label7.Text = "Signal"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(31, 228)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(27, 13)
        Me.label2.TabIndex = 42
        Me.label2.Text = "Split"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(31, 202)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(29, 13)
        Me.label1.TabIndex = 41
        Me.label1.Text = "Filter"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(31, 128)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(34, 13)
        Me.label4.TabIndex = 46
        Me.label4.Text = "Mode"
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(155, 102)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(20, 13)
        Me.label6.TabIndex = 45
        Me.label6.Text = "Hz"
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(7, 102)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(57, 13)
        Me.label3.TabIndex = 44
        Me.label3.Text = "Frequency"
        '
        'textBoxSQL
        '
        Me.textBoxSQL.Location = New System.Drawing.Point(181, 247)
        Me.textBoxSQL.Name = "textBoxSQL"
        Me.textBoxSQL.Size = New System.Drawing.Size(55, 20)
        Me.textBoxSQL.TabIndex = 37
        Me.textBoxSQL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxSignal
        '
        Me.textBoxSignal.Location = New System.Drawing.Point(70, 247)
        Me.textBoxSignal.Name = "textBoxSignal"
        Me.textBoxSignal.Size = New System.Drawing.Size(55, 20)
        Me.textBoxSignal.TabIndex = 36
        Me.textBoxSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxSplit
        '
        Me.textBoxSplit.Location = New System.Drawing.Point(70, 221)
        Me.textBoxSplit.Name = "textBoxSplit"
        Me.textBoxSplit.Size = New System.Drawing.Size(55, 20)
        Me.textBoxSplit.TabIndex = 35
        Me.textBoxSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textBoxFilter
        '
        Me.textBoxFilter.Location = New System.Drawing.Point(70, 195)
        Me.textBoxFilter.Name = "textBoxFilter"
        Me.textBoxFilter.Size = New System.Drawing.Size(55, 20)
        Me.textBoxFilter.TabIndex = 40
        Me.textBoxFilter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Modo
        '
        Me.Modo.Location = New System.Drawing.Point(70, 121)
        Me.Modo.Name = "Modo"
        Me.Modo.Size = New System.Drawing.Size(55, 20)
        Me.Modo.TabIndex = 39
        Me.Modo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Freq
        '
        Me.Freq.Location = New System.Drawing.Point(70, 95)
        Me.Freq.Name = "Freq"
        Me.Freq.Size = New System.Drawing.Size(79, 20)
        Me.Freq.TabIndex = 38
        Me.Freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'buttonRead
        '
        Me.buttonRead.Location = New System.Drawing.Point(10, 48)
        Me.buttonRead.Name = "buttonRead"
        Me.buttonRead.Size = New System.Drawing.Size(100, 23)
        Me.buttonRead.TabIndex = 34
        Me.buttonRead.Text = "Read from RTX"
        Me.buttonRead.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 460)
        Me.Controls.Add(Me.checkBoxPlay)
        Me.Controls.Add(Me.checkBoxPause)
        Me.Controls.Add(Me.checkBoxRecord)
        Me.Controls.Add(Me.buttonVFOAVFOB)
        Me.Controls.Add(Me.buttonVFOB)
        Me.Controls.Add(Me.buttonPTTOFF)
        Me.Controls.Add(Me.buttonPTTON)
        Me.Controls.Add(Me.buttonVFOA)
        Me.Controls.Add(Me.buttonAssociate)
        Me.Controls.Add(Me.buttonWrite)
        Me.Controls.Add(Me.buttonExit)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.textBoxSQL)
        Me.Controls.Add(Me.textBoxSignal)
        Me.Controls.Add(Me.textBoxSplit)
        Me.Controls.Add(Me.textBoxFilter)
        Me.Controls.Add(Me.Modo)
        Me.Controls.Add(Me.Freq)
        Me.Controls.Add(Me.buttonRead)
        Me.Name = "Form1"
        Me.Text = "Test for BKTextension"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents checkBoxPlay As System.Windows.Forms.CheckBox
    Private WithEvents checkBoxPause As System.Windows.Forms.CheckBox
    Private WithEvents checkBoxRecord As System.Windows.Forms.CheckBox
    Private WithEvents buttonVFOAVFOB As System.Windows.Forms.Button
    Private WithEvents buttonVFOB As System.Windows.Forms.Button
    Private WithEvents buttonPTTOFF As System.Windows.Forms.Button
    Private WithEvents buttonPTTON As System.Windows.Forms.Button
    Private WithEvents buttonVFOA As System.Windows.Forms.Button
    Private WithEvents buttonAssociate As System.Windows.Forms.Button
    Private WithEvents buttonWrite As System.Windows.Forms.Button
    Private WithEvents buttonExit As System.Windows.Forms.Button
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents textBoxSQL As System.Windows.Forms.TextBox
    Private WithEvents textBoxSignal As System.Windows.Forms.TextBox
    Private WithEvents textBoxSplit As System.Windows.Forms.TextBox
    Private WithEvents textBoxFilter As System.Windows.Forms.TextBox
    Private WithEvents Modo As System.Windows.Forms.TextBox
    Private WithEvents Freq As System.Windows.Forms.TextBox
    Private WithEvents buttonRead As System.Windows.Forms.Button

End Class
