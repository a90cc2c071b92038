Imports SytaVan.CLN__STD
Imports SytaVan.CLS_RMRICM
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class FRMRMRICM

    Inherits SytaVan.FRM__CHIL

    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMRMRICM))
        '
        'lbUdCGen
        '
        Me.lbUdCGen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lbUdCGen.BackColor = System.Drawing.Color.Transparent
        Me.lbUdCGen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUdCGen.Location = New System.Drawing.Point(49, 0)
        Me.lbUdCGen.Name = "lbUdCGen"
        Me.lbUdCGen.NTSDbField = ""
        Me.lbUdCGen.Size = New System.Drawing.Size(191, 34)
        Me.lbUdCGen.TabIndex = 20
        Me.lbUdCGen.Text = " UdC"
        Me.lbUdCGen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbUdCGen.Tooltip = ""
        Me.lbUdCGen.UseMnemonic = False
        '
        'pnQta
        '
        Me.pnQta.AllowDrop = True
        Me.pnQta.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnQta.Appearance.Options.UseBackColor = True
        Me.pnQta.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnQta.Controls.Add(Me.edQta)
        Me.pnQta.Controls.Add(Me.cmdQta)
        Me.pnQta.Controls.Add(Me.lbQta)
        Me.pnQta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnQta.Location = New System.Drawing.Point(491, 598)
        Me.pnQta.Name = "pnQta"
        Me.pnQta.NTSActiveTrasparency = True
        Me.pnQta.Size = New System.Drawing.Size(240, 34)
        Me.pnQta.TabIndex = 24
        Me.pnQta.Text = "Data scadenza"
        Me.pnQta.Visible = False
        '
        'edQta
        '
        Me.edQta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edQta.Cursor = System.Windows.Forms.Cursors.Default
        Me.edQta.EditValue = "0"
        Me.edQta.Location = New System.Drawing.Point(107, 5)
        Me.edQta.Name = "edQta"
        Me.edQta.NTSDbField = ""
        Me.edQta.NTSFormat = "0"
        Me.edQta.NTSForzaVisZoom = False
        Me.edQta.NTSOldValue = ""
        Me.edQta.Properties.Appearance.Options.UseTextOptions = True
        Me.edQta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edQta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edQta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edQta.Properties.AutoHeight = False
        Me.edQta.Properties.MaxLength = 65536
        Me.edQta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edQta.Size = New System.Drawing.Size(130, 26)
        Me.edQta.TabIndex = 21
        '
        'cmdQta
        '
        Me.cmdQta.Image = CType(resources.GetObject("cmdQta.Image"), System.Drawing.Image)
        Me.cmdQta.ImageText = ""
        Me.cmdQta.Location = New System.Drawing.Point(1, 1)
        Me.cmdQta.Name = "cmdQta"
        Me.cmdQta.NTSContextMenu = Nothing
        Me.cmdQta.Size = New System.Drawing.Size(49, 32)
        Me.cmdQta.TabIndex = 20
        '
        'lbQta
        '
        Me.lbQta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lbQta.BackColor = System.Drawing.Color.Transparent
        Me.lbQta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbQta.Location = New System.Drawing.Point(49, 0)
        Me.lbQta.Name = "lbQta"
        Me.lbQta.NTSDbField = ""
        Me.lbQta.Size = New System.Drawing.Size(191, 34)
        Me.lbQta.TabIndex = 20
        Me.lbQta.Text = "Quantità"
        Me.lbQta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbQta.Tooltip = ""
        Me.lbQta.UseMnemonic = False
        '
        'FRMRMRICM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1004, 725)
        Me.Controls.Add(Me.pnQta)
        Me.Controls.Add(Me.pnUdCGen)
        Me.Controls.Add(Me.pnUbic)
        Me.Controls.Add(Me.pnFiltro)
        Me.Controls.Add(Me.pnFase)
        Me.Controls.Add(Me.pnRisc)
        Me.Controls.Add(Me.pnScad)
        Me.Controls.Add(Me.pnMatri)
        Me.Controls.Add(Me.pnLotto)
        Me.Controls.Add(Me.pnInformazioni)
        Me.Controls.Add(Me.pnUdc)
        Me.Controls.Add(Me.pnApri)
        Me.Controls.Add(Me.pnInfo)
        Me.Controls.Add(Me.pnOpz)
        Me.Controls.Add(Me.pnStrum)
        Me.Controls.Add(Me.pnMov)
        Me.Controls.Add(Me.pnRicm)
        Me.Controls.Add(Me.pnForn)
        Me.Controls.Add(Me.pnInizio)
        Me.Name = "FRMRMRICM"
        Me.Text = "RICEVIMENTO MERCE"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnInizio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInizio.ResumeLayout(False)
        Me.pnInizio.PerformLayout()
        CType(Me.pnForn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnForn.ResumeLayout(False)
        Me.pnForn.PerformLayout()
        CType(Me.cbForn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grDocu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDocu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edForn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnRicm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnRicm.ResumeLayout(False)
        Me.pnRicm.PerformLayout()
        CType(Me.grRicm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvRicm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMenu.ResumeLayout(False)
        CType(Me.pnBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBC.ResumeLayout(False)
        CType(Me.edBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMov.ResumeLayout(False)
        CType(Me.pnStrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStrum.ResumeLayout(False)
        CType(Me.pnOpz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnOpz.ResumeLayout(False)
        Me.pnOpz.PerformLayout()
        CType(Me.ckUbic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckBestfit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInfo.ResumeLayout(False)
        CType(Me.pnApri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnApri.ResumeLayout(False)
        Me.pnApri.PerformLayout()
        CType(Me.ckTuttiOp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grApri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvApri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnUdc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnUdc.ResumeLayout(False)
        Me.pnUdc.PerformLayout()
        CType(Me.edBarcodeUdc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnInformazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInformazioni.ResumeLayout(False)
        Me.pnInformazioni.PerformLayout()
        CType(Me.grInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnLotto.ResumeLayout(False)
        Me.pnLotto.PerformLayout()
        CType(Me.edLotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMatri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMatri.ResumeLayout(False)
        Me.pnMatri.PerformLayout()
        CType(Me.edMatri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnScad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnScad.ResumeLayout(False)
        Me.pnScad.PerformLayout()
        CType(Me.edScad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnRisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnRisc.ResumeLayout(False)
        Me.pnRisc.PerformLayout()
        CType(Me.grRisc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvRisc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnFase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFase.ResumeLayout(False)
        Me.pnFase.PerformLayout()
        CType(Me.cbFase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFiltro.ResumeLayout(False)
        CType(Me.cbFiltro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnUbic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnUbic.ResumeLayout(False)
        CType(Me.edUbic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnUdCGen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnUdCGen.ResumeLayout(False)
        CType(Me.edUdCGen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnQta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnQta.ResumeLayout(False)
        CType(Me.edQta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
