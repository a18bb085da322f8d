Partial Class MDI
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.mnu_area_armar_dormir.Name = "mnu_area_armar_dormir"
        Me.mnu_area_armar_dormir.Size = New System.Drawing.Size(183, 22)
        Me.mnu_area_armar_dormir.Text = "Armar Sair [AWAY]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(180, 6)
        '
        'mnu_area_desarmar
        '
        Me.mnu_area_desarmar.Name = "mnu_area_desarmar"
        Me.mnu_area_desarmar.Size = New System.Drawing.Size(183, 22)
        Me.mnu_area_desarmar.Text = "Desarmar [Desativar]"
        '
        'ToolStripSeparator_monitorar
        '
        Me.ToolStripSeparator_monitorar.Name = "ToolStripSeparator_monitorar"
        Me.ToolStripSeparator_monitorar.Size = New System.Drawing.Size(180, 6)
        Me.ToolStripSeparator_monitorar.Visible = False
        '
        'ToolStripMenuItem_monitorar
        '
        Me.ToolStripMenuItem_monitorar.Image = My.Resources.Resources.bt_programador_24_1
        Me.ToolStripMenuItem_monitorar.Name = "ToolStripMenuItem_monitorar"
        Me.ToolStripMenuItem_monitorar.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripMenuItem_monitorar.Text = "Monitorar"
        Me.ToolStripMenuItem_monitorar.Visible = False
        '
        'mnu_zoans
        '
        Me.mnu_zoans.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_zona_anular, Me.mnu_zona_normalizar, Me.ToolStripSeparator6, Me.mnu_zona_aplicar})
        Me.mnu_zoans.Name = "mnu_zoans"
        Me.mnu_zoans.Size = New System.Drawing.Size(148, 76)
        '
        'mnu_zona_anular
        '
        Me.mnu_zona_anular.Name = "mnu_zona_anular"
        Me.mnu_zona_anular.Size = New System.Drawing.Size(147, 22)
        Me.mnu_zona_anular.Text = "Anular [Inibir]"
        Me.mnu_zona_anular.ToolTipText = "Anula ou Inibe o setor ou zona, desativa temporariamente!"
        '
        'mnu_zona_normalizar
        '
        Me.mnu_zona_normalizar.Name = "mnu_zona_normalizar"
        Me.mnu_zona_normalizar.Size = New System.Drawing.Size(147, 22)
        Me.mnu_zona_normalizar.Text = "Normalizar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(144, 6)
        '
        'mnu_zona_aplicar
        '
        Me.mnu_zona_aplicar.Name = "mnu_zona_aplicar"
        Me.mnu_zona_aplicar.Size = New System.Drawing.Size(147, 22)
        Me.mnu_zona_aplicar.Text = "Aplicar"
        Me.mnu_zona_aplicar.ToolTipText = "Aplica a anulação, é possível selecionar mais de uma zona anulada ao mesmo tempo" &
    ", basta anular outra antes de aplicar!"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nº. Telefone"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'tipo_n_
        '
        Me.tipo_n_.HeaderText = "tipo_n_"
        Me.tipo_n_.Name = "tipo_n_"
        Me.tipo_n_.ReadOnly = True
        Me.tipo_n_.Visible = False
        '
        'Timer_monitora_central
        '
        Me.Timer_monitora_central.Interval = 8000
        '
        'mnu_cerca_eletrica
        '
        Me.mnu_cerca_eletrica.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ativa_eletrificador, Me.mnu_desativa_eletrificador})
        Me.mnu_cerca_eletrica.Name = "mnu_cerca_eletrica"
        Me.mnu_cerca_eletrica.Size = New System.Drawing.Size(185, 48)
        '
        'mnu_ativa_eletrificador
        '
        Me.mnu_ativa_eletrificador.Image = My.Resources.Resources.armado_1
        Me.mnu_ativa_eletrificador.Name = "mnu_ativa_eletrificador"
        Me.mnu_ativa_eletrificador.Size = New System.Drawing.Size(184, 22)
        Me.mnu_ativa_eletrificador.Text = "Ativa Eletrificador"
        '
        'mnu_desativa_eletrificador
        '
        Me.mnu_desativa_eletrificador.Image = My.Resources.Resources.armado_0
        Me.mnu_desativa_eletrificador.Name = "mnu_desativa_eletrificador"
        Me.mnu_desativa_eletrificador.Size = New System.Drawing.Size(184, 22)
        Me.mnu_desativa_eletrificador.Text = "Desativa Eletrificador"
        '
        'ImageList_ocorrencias_dark
        '
        Me.ImageList_ocorrencias_dark.ImageStream = CType(resources.GetObject("ImageList_ocorrencias_dark.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_ocorrencias_dark.TransparentColor = System.Drawing.Color.Black
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(0, "status_0_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(1, "status_1_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(2, "status_2_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(3, "status_3_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(4, "status_4_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(5, "status_5_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(6, "status_6_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(7, "status_7_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(8, "status_8_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(9, "status_9_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(10, "status_10_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(11, "status_11_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(12, "status_12_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(13, "status_13_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(14, "status_14_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(15, "status_15_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(16, "status_0_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(17, "status_1_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(18, "status_2_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(19, "status_3_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(20, "status_4_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(21, "status_5_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(22, "status_6_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(23, "status_7_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(24, "status_8_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(25, "status_9_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(26, "status_10_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(27, "status_11_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(28, "status_12_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(29, "status_13_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(30, "status_14_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(31, "status_15_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(32, "panicos.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(33, "alarmes.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(34, "acessos.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(35, "falhas.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(36, "atrasos.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(37, "rondas.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(38, "portaria.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(39, "cftv.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(40, "incendio.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(41, "em_branco.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(42, "tarefas.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(43, "status_10_0.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(44, "status_10_1.png")
        Me.ImageList_ocorrencias_dark.Images.SetKeyName(45, "sistema.png")
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 20
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = ""
        Me.DataGridViewImageColumn2.Image = CType(resources.GetObject("DataGridViewImageColumn2.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn2.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 20
        '
        'MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.ClientSize = New System.Drawing.Size(1370, 749)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MDI"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.LeftToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.LeftToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.SplitContainer_mdi.Panel1.ResumeLayout(False)
        Me.SplitContainer_mdi.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_mdi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_mdi.ResumeLayout(False)
        Me.TabControl_principal.ResumeLayout(False)
        Me.TabPage_monitoramento.ResumeLayout(False)
        Me.SplitContainer_cadastro.Panel1.ResumeLayout(False)
        Me.SplitContainer_cadastro.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_cadastro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_cadastro.ResumeLayout(False)
        Me.SplitContainer_particoes.Panel1.ResumeLayout(False)
        Me.SplitContainer_particoes.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_particoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_particoes.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SplitContainer_agenda.Panel1.ResumeLayout(False)
        Me.SplitContainer_agenda.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_agenda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_agenda.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel20.ResumeLayout(False)
        Me.MyPanel20.PerformLayout()
        CType(Me.pic_auto_arme_area, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_empresa.Panel1.ResumeLayout(False)
        Me.SplitContainer_empresa.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_empresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_empresa.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        CType(Me.img_logo_empresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.SplitContainer_senhas.Panel1.ResumeLayout(False)
        Me.SplitContainer_senhas.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_senhas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_senhas.ResumeLayout(False)
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.MyPanel3.ResumeLayout(False)
        Me.MyPanel3.PerformLayout()
        CType(Me.pic_edita_direto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel_controle_remoto.ResumeLayout(False)
        CType(Me.Pic_relatorios_rapido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl_cadastro.ResumeLayout(False)
        Me.TabPage_usuarios.ResumeLayout(False)
        Me.MyPanel18.ResumeLayout(False)
        Me.SplitContainer_usuario.Panel1.ResumeLayout(False)
        Me.SplitContainer_usuario.Panel1.PerformLayout()
        Me.SplitContainer_usuario.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_usuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_usuario.ResumeLayout(False)
        CType(Me.grid_usuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_usuarios.ResumeLayout(False)
        Me.ToolStrip_usuarios.PerformLayout()
        CType(Me.grid_telefones_usuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_diaro_cliente.ResumeLayout(False)
        Me.MyPanel19.ResumeLayout(False)
        Me.MyPanel19.PerformLayout()
        CType(Me.grid_diario_central, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_diario_cliente.ResumeLayout(False)
        Me.ToolStrip_diario_cliente.PerformLayout()
        Me.TabPage_historico.ResumeLayout(False)
        Me.MyPanel17.ResumeLayout(False)
        CType(Me.grid_historico_cliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_fotos.ResumeLayout(False)
        Me.MyPanel11.ResumeLayout(False)
        Me.TabPage_plantas.ResumeLayout(False)
        Me.MyPanel12.ResumeLayout(False)
        Me.TabPage_notas.ResumeLayout(False)
        Me.MyPanel15.ResumeLayout(False)
        CType(Me.grid_notas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_endereco.Panel1.ResumeLayout(False)
        Me.SplitContainer_endereco.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_endereco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_endereco.ResumeLayout(False)
        Me.MyPanel7.ResumeLayout(False)
        Me.MyPanel7.PerformLayout()
        CType(Me.Pic_mapa_google, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel8.ResumeLayout(False)
        Me.MyPanel8.PerformLayout()
        Me.TabControl_eventos.ResumeLayout(False)
        Me.TabPage_eventos.ResumeLayout(False)
        CType(Me.Grid_eventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_falhas.ResumeLayout(False)
        Me.TabControl_status.ResumeLayout(False)
        Me.TabPage_status_falha.ResumeLayout(False)
        CType(Me.Grid_falhas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_status_sem_com.ResumeLayout(False)
        CType(Me.GridComunicacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_desarmados.ResumeLayout(False)
        Me.TabControl_desarmados.ResumeLayout(False)
        Me.TabPage_desarmados_alarmes.ResumeLayout(False)
        CType(Me.Grid_Desarmados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_desarmados_imagens.ResumeLayout(False)
        CType(Me.Grid_imagens_desarmados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_comunicacao.ResumeLayout(False)
        Me.TabPage_comunicacao.PerformLayout()
        CType(Me.GridView_imagens_dispositivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_imagens.ResumeLayout(False)
        Me.ToolStrip_imagens.PerformLayout()
        Me.TabPage_ip.ResumeLayout(False)
        Me.TabPage_ip.PerformLayout()
        CType(Me.DataGridView_ip_gprs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage_radios.ResumeLayout(False)
        Me.TabPage_radios.PerformLayout()
        CType(Me.DataGridRadios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_busca_radio.ResumeLayout(False)
        Me.ToolStrip_busca_radio.PerformLayout()
        Me.TabPage_permanencias.ResumeLayout(False)
        CType(Me.GridPermanencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_chaves.ResumeLayout(False)
        CType(Me.GridViewChavesFora, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_mapa.ResumeLayout(False)
        CType(Me.Browser_mapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_intranet.ResumeLayout(False)
        CType(Me.Browser_intra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip_menu.ResumeLayout(False)
        Me.ToolStrip_menu.PerformLayout()
        Me.MenuStrip_sinc_painel.ResumeLayout(False)
        Me.mnu_oc.ResumeLayout(False)
        Me.mnu_areas.ResumeLayout(False)
        Me.mnu_zoans.ResumeLayout(False)
        Me.mnu_cerca_eletrica.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
