Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormPR))
        Me.RibbonButton180.Text = "Configurar"
        Me.RibbonButton180.ToolTip = "Configurar Página"
        Me.RibbonButton181.Name = "RibbonButton181"
        Me.RibbonButton181.SmallImage = CType(resources.GetObject("RibbonButton181.SmallImage"), System.Drawing.Image)
        Me.RibbonButton181.Text = "Imprimir"
        Me.RibbonButton181.ToolTip = "Imprimir Página"
        Me.RibbonGroup50.Items.Add(Me.RibbonButton76)
        Me.RibbonGroup50.Items.Add(Me.RibbonButton77)
        Me.RibbonGroup50.Items.Add(Me.RibbonButton229)
        Me.RibbonGroup50.Name = "RibbonGroup50"
        Me.RibbonGroup50.Text = "Exportar a Fichero"
        Me.RibbonGroup50.Visible = False
        Me.RibbonButton76.Name = "RibbonButton76"
        Me.RibbonButton76.SmallImage = CType(resources.GetObject("RibbonButton76.SmallImage"), System.Drawing.Image)
        Me.RibbonButton76.Text = "PDF"
        Me.RibbonButton76.ToolTip = "Exportar a Adobe PDF"
        Me.RibbonButton77.Name = "RibbonButton77"
        Me.RibbonButton77.SmallImage = CType(resources.GetObject("RibbonButton77.SmallImage"), System.Drawing.Image)
        Me.RibbonButton77.Text = "Excel"
        Me.RibbonButton77.ToolTip = "Exportar a Excel (xlsx)"
        Me.RibbonButton229.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton229.Name = "RibbonButton229"
        Me.RibbonButton229.Text = "PDF"
        Me.RibbonButton229.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton229.ToolTip = "Exportar Documento a Adobe (*.PDF)"
        Me.RibbonGroup51.Items.Add(Me.RibbonButton278)
        Me.RibbonGroup51.Items.Add(Me.RibbonButton279)
        Me.RibbonGroup51.Items.Add(Me.RibbonButton225)
        Me.RibbonGroup51.Items.Add(Me.RibbonButton227)
        Me.RibbonGroup51.Items.Add(Me.RibbonButton228)
        Me.RibbonGroup51.Name = "RibbonGroup51"
        Me.RibbonGroup51.Text = "Liquidación Deuda"
        Me.RibbonGroup51.Visible = False
        Me.RibbonButton278.Name = "RibbonButton278"
        Me.RibbonButton278.SmallImage = CType(resources.GetObject("RibbonButton278.SmallImage"), System.Drawing.Image)
        Me.RibbonButton278.Text = "Entrar"
        Me.RibbonButton279.Name = "RibbonButton279"
        Me.RibbonButton279.SmallImage = CType(resources.GetObject("RibbonButton279.SmallImage"), System.Drawing.Image)
        Me.RibbonButton279.Text = "Cancelar"
        Me.RibbonButton225.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton225.Name = "RibbonButton225"
        Me.RibbonButton225.Text = "Estado"
        Me.RibbonButton225.ToolTip = "Imprimir Estado de Cuentas"
        Me.RibbonButton227.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton227.Name = "RibbonButton227"
        Me.RibbonButton227.Text = "PDF Liq."
        Me.RibbonButton227.ToolTip = "Generar Liquidación de Deudas"
        Me.RibbonButton228.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton228.Name = "RibbonButton228"
        Me.RibbonButton228.Text = "PDF Cuad."
        Me.RibbonButton228.ToolTip = "Cuadro Liquidación de Deudas"
        Me.RibbonGroup52.Items.Add(Me.RibbonButton280)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton281)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton220)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton221)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton222)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton224)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton223)
        Me.RibbonGroup52.Items.Add(Me.RibbonButton18)
        Me.RibbonGroup52.Name = "RibbonGroup52"
        Me.RibbonGroup52.Text = "Liquidación Intereses"
        Me.RibbonGroup52.Visible = False
        Me.RibbonButton280.Name = "RibbonButton280"
        Me.RibbonButton280.SmallImage = CType(resources.GetObject("RibbonButton280.SmallImage"), System.Drawing.Image)
        Me.RibbonButton280.Text = "Entrar"
        Me.RibbonButton281.Name = "RibbonButton281"
        Me.RibbonButton281.SmallImage = CType(resources.GetObject("RibbonButton281.SmallImage"), System.Drawing.Image)
        Me.RibbonButton281.Text = "Cancelar"
        Me.RibbonButton220.Enabled = False
        Me.RibbonButton220.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton220.Name = "RibbonButton220"
        Me.RibbonButton220.Text = "Estado"
        Me.RibbonButton220.ToolTip = "Imprimir Estado de Cuentas"
        Me.RibbonButton221.Enabled = False
        Me.RibbonButton221.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton221.Name = "RibbonButton221"
        Me.RibbonButton221.Text = "Saldo"
        Me.RibbonButton221.ToolTip = "Imprimir Saldo deudor y acreedor"
        Me.RibbonButton222.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton222.Name = "RibbonButton222"
        Me.RibbonButton222.Text = "Pendientes"
        Me.RibbonButton222.ToolTip = "Imprimir pendientes de Pago y Cobro"
        Me.RibbonButton224.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton224.Name = "RibbonButton224"
        Me.RibbonButton224.Text = "A Cuenta"
        Me.RibbonButton224.ToolTip = "Imprimir a cuenta"
        Me.RibbonButton223.Enabled = False
        Me.RibbonButton223.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton223.Name = "RibbonButton223"
        Me.RibbonButton223.Text = "Varios"
        Me.RibbonButton223.ToolTip = "Imprimir Varios Cobros"
        Me.RibbonButton18.Enabled = False
        Me.RibbonButton18.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton18.Name = "RibbonButton18"
        Me.RibbonButton18.Text = "Varios"
        Me.RibbonGroup53.Items.Add(Me.RibbonButton240)
        Me.RibbonGroup53.Items.Add(Me.RibbonButton219)
        Me.RibbonGroup53.Name = "RibbonGroup53"
        Me.RibbonGroup53.Text = "Listados Deudas"
        Me.RibbonGroup53.Visible = False
        Me.RibbonButton240.Name = "RibbonButton240"
        Me.RibbonButton240.SmallImage = CType(resources.GetObject("RibbonButton240.SmallImage"), System.Drawing.Image)
        Me.RibbonButton240.Text = "Deudas"
        Me.RibbonButton240.ToolTip = "Imprimir listado de deudas alertas"
        Me.RibbonButton219.Name = "RibbonButton219"
        Me.RibbonButton219.SmallImage = CType(resources.GetObject("RibbonButton219.SmallImage"), System.Drawing.Image)
        Me.RibbonButton219.Text = "Pagos"
        Me.RibbonButton219.ToolTip = "Imprimir pagos a realizar"
        Me.RibbonGroup54.Items.Add(Me.RibbonButton216)
        Me.RibbonGroup54.Items.Add(Me.RibbonButton217)
        Me.RibbonGroup54.Items.Add(Me.RibbonButton261)
        Me.RibbonGroup54.Items.Add(Me.RibbonButton262)
        Me.RibbonGroup54.Items.Add(Me.RibbonButton218)
        Me.RibbonGroup54.Name = "RibbonGroup54"
        Me.RibbonGroup54.Text = "Listados Varios"
        Me.RibbonGroup54.Visible = False
        Me.RibbonButton216.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton216.Name = "RibbonButton216"
        Me.RibbonButton216.Text = "Varios"
        Me.RibbonButton216.ToolTip = "Listado de Varios"
        Me.RibbonButton217.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton217.Name = "RibbonButton217"
        Me.RibbonButton217.Text = "Varios"
        Me.RibbonButton217.ToolTip = "Listado de Varios"
        Me.RibbonButton261.Name = "RibbonButton261"
        Me.RibbonButton261.SmallImage = CType(resources.GetObject("RibbonButton261.SmallImage"), System.Drawing.Image)
        Me.RibbonButton261.Text = "Vto. Social"
        Me.RibbonButton262.Name = "RibbonButton262"
        Me.RibbonButton262.SmallImage = CType(resources.GetObject("RibbonButton262.SmallImage"), System.Drawing.Image)
        Me.RibbonButton262.Text = "Justificantes"
        Me.RibbonButton218.Name = "RibbonButton218"
        Me.RibbonButton218.SmallImage = CType(resources.GetObject("RibbonButton218.SmallImage"), System.Drawing.Image)
        Me.RibbonButton218.Text = "Generar Etiquetas Direcciones"
        Me.RibbonGroup55.Items.Add(Me.RibbonButton265)
        Me.RibbonGroup55.Items.Add(Me.RibbonButton266)
        Me.RibbonGroup55.Items.Add(Me.RibbonButton213)
        Me.RibbonGroup55.Items.Add(Me.RibbonButton215)
        Me.RibbonGroup55.Name = "RibbonGroup55"
        Me.RibbonGroup55.Text = "Bloqueo Variante"
        Me.RibbonGroup55.Visible = False
        Me.RibbonButton265.Name = "RibbonButton265"
        Me.RibbonButton265.SmallImage = CType(resources.GetObject("RibbonButton265.SmallImage"), System.Drawing.Image)
        Me.RibbonButton265.Text = "Entrar"
        Me.RibbonButton266.Name = "RibbonButton266"
        Me.RibbonButton266.SmallImage = CType(resources.GetObject("RibbonButton266.SmallImage"), System.Drawing.Image)
        Me.RibbonButton266.Text = "Cancelar"
        Me.RibbonButton213.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton213.Name = "RibbonButton213"
        Me.RibbonButton213.Text = "Mensual"
        Me.RibbonButton213.ToolTip = "Imprimir Mensuales"
        Me.RibbonButton215.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton215.Name = "RibbonButton215"
        Me.RibbonButton215.Text = "Mensual"
        Me.RibbonButton215.ToolTip = "Imprimir Mensuales"
        Me.RibbonGroup56.Items.Add(Me.RibbonButton263)
        Me.RibbonGroup56.Items.Add(Me.RibbonButton264)
        Me.RibbonGroup56.Items.Add(Me.RibbonButton211)
        Me.RibbonGroup56.Items.Add(Me.RibbonButton212)
        Me.RibbonGroup56.Name = "RibbonGroup56"
        Me.RibbonGroup56.Text = "Bloq. Simbólico"
        Me.RibbonGroup56.Visible = False
        Me.RibbonButton263.Name = "RibbonButton263"
        Me.RibbonButton263.SmallImage = CType(resources.GetObject("RibbonButton263.SmallImage"), System.Drawing.Image)
        Me.RibbonButton263.Text = "Entrar"
        Me.RibbonButton264.Name = "RibbonButton264"
        Me.RibbonButton264.SmallImage = CType(resources.GetObject("RibbonButton264.SmallImage"), System.Drawing.Image)
        Me.RibbonButton264.Text = "Cancelar"
        Me.RibbonButton211.Enabled = False
        Me.RibbonButton211.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton211.Name = "RibbonButton211"
        Me.RibbonButton211.Text = "Mensual"
        Me.RibbonButton211.ToolTip = "Imprimir Mensuales"
        Me.RibbonButton212.Enabled = False
        Me.RibbonButton212.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton212.Name = "RibbonButton212"
        Me.RibbonButton212.Text = "Mensual"
        Me.RibbonButton212.ToolTip = "Imprimir Mensuales"
        Me.RibbonGroup57.Items.Add(Me.RibbonButton210)
        Me.RibbonGroup57.Items.Add(Me.RibbonButton59)
        Me.RibbonGroup57.Name = "RibbonGroup57"
        Me.RibbonGroup57.Text = "Exclusiones"
        Me.RibbonGroup57.Visible = False
        Me.RibbonButton210.Name = "RibbonButton210"
        Me.RibbonButton210.SmallImage = CType(resources.GetObject("RibbonButton210.SmallImage"), System.Drawing.Image)
        Me.RibbonButton210.Text = "Entrar..."
        Me.RibbonButton210.ToolTip = "Proceso de Exclusiones"
        Me.RibbonButton59.Name = "RibbonButton59"
        Me.RibbonButton59.SmallImage = CType(resources.GetObject("RibbonButton59.SmallImage"), System.Drawing.Image)
        Me.RibbonButton59.Text = "Salir..."
        Me.c1StatusBar1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.c1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel2)
        Me.c1StatusBar1.Location = New System.Drawing.Point(0, 649)
        Me.c1StatusBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.c1StatusBar1.Name = "c1StatusBar1"
        Me.c1StatusBar1.RightPaneItems.Add(Me.RibbonLabel3)
        Me.c1StatusBar1.Size = New System.Drawing.Size(1537, 23)
        Me.RibbonLabel1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonLabel1.Name = "RibbonLabel1"
        Me.RibbonLabel1.Text = "Version Comprobacion... : 3.2025.0.22293"
        Me.RibbonLabel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonLabel2.Name = "RibbonLabel2"
        Me.RibbonLabel3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonLabel3.Name = "RibbonLabel3"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CaptionFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(1537, 672)
        Me.Controls.Add(Me.c1StatusBar1)
        Me.Controls.Add(Me.c1Ribbon1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MainFormPR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Black And White Render Manager 3.1.0 => Reserved Instance"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.c1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
