' Applies a fixed dark color palette to Windows Forms controls by walking their control trees.
' AplayTheme, AplayThemeControl and AplayThemeControlSimple each build a fresh ColorScheme, color
' the root, then hand the children to ChangeTheme. ChangeTheme recurses through the tree and
' leaves the per-control coloring to FormatControlColors. FormatControlColors picks colors by
' control type and, for a UserControl, calls ChangeTheme again, so the two methods recurse into
' each other. Application.DoEvents runs inside the walks, so pending UI messages, and any event
' handlers they trigger, are processed while colors are being changed.
Imports System.ComponentModel
Public Class Tema_layout

    ''' <summary>
    ''' Palette held as public mutable fields with default values. Each Aplay method creates a new
    ''' instance, so editing one instance does not affect later calls. Entries taken from
    ''' SystemColors follow the Windows system palette instead of fixed RGB values.
    ''' </summary>
    Public Class ColorScheme
        Public Cor_Fundo As Color = Color.FromArgb(28, 28, 28)
        Public Cor_Fundo2 As Color = Color.FromArgb(37, 37, 38)
        Public Cor_Fundo_Cinza As Color = SystemColors.Control
        Public cor_area As Color = Color.FromArgb(45, 45, 48)
        Public cor_area2 As Color = Color.FromArgb(62, 62, 66)
        Public Cor_TextBox As Color = Color.FromArgb(158, 158, 158)
        Public Cor_Texto As Color = SystemColors.HighlightText
        Public Cor_Texto_cinza As Color = Color.Gray
        Public cor_selecao As Color = Color.NavajoWhite
        Public cor_link As Color = SystemColors.MenuHighlight
        Public cor_linhas As Color = SystemColors.GrayText
        Public cor_branco As Color = Color.White
        Public cor_preto As Color = SystemColors.ControlText
    End Class

    ''' <summary>
    ''' The form gets the darkest background, Cor_Fundo, and every descendant is then themed through
    ''' ChangeTheme.
    ''' </summary>
    Public Sub AplayTheme(ByVal _form As Form)

        Dim scheme = New ColorScheme()
        _form.BackColor = scheme.Cor_Fundo
        _form.ForeColor = scheme.Cor_Texto
        Me.ChangeTheme(scheme, _form.Controls)
    End Sub

    ''' <summary>
    ''' Same flow as AplayTheme, but the root gets cor_area2, the color FormatControlColors gives
    ''' ordinary controls, so a themed container blends with its contents.
    ''' </summary>
    Public Sub AplayThemeControl(ByVal _control As Control)
        Dim scheme = New ColorScheme()
        _control.BackColor = scheme.cor_area2
        _control.ForeColor = scheme.Cor_Texto
        Me.ChangeTheme(scheme, _control.Controls)
    End Sub

    ''' <summary>
    ''' Only the direct children that have children of their own are passed to FormatControlColors.
    ''' Leaf direct children keep their colors, except Buttons, which get gray text. Grandchildren
    ''' are formatted and their subtrees go to ChangeTheme.
    ''' </summary>
    Public Sub AplayThemeControlSimple(ByVal _control As Control)
        Dim scheme = New ColorScheme()
        _control.BackColor = scheme.cor_area2
        _control.ForeColor = scheme.Cor_Texto
        For Each ctrl As Control In _control.Controls
            ' A childless Button only changes foreground here; its background is left as it was.
            If TypeOf ctrl Is Button Then
                ctrl.ForeColor = scheme.Cor_Texto_cinza
            End If
            If ctrl.HasChildren Then
                FormatControlColors(scheme, ctrl)
                For Each ctrlc As Control In ctrl.Controls
                    Application.DoEvents()
                    FormatControlColors(scheme, ctrlc)
                    ChangeTheme(scheme, ctrlc.Controls)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each child of a control is formatted and its subtree recursed before the control itself is
    ''' formatted, so every descendant is reached. Example: form &gt; panel &gt; button formats
    ''' button, walks button.Controls (empty), then formats panel. A UserControl's children are
    ''' walked here and again from FormatControlColors.
    ''' </summary>
    Public Sub ChangeTheme(ByVal scheme As ColorScheme, ByVal container As Control.ControlCollection)

        For Each Componente As Control In container
            ' Keeps the window responsive during long walks, but handlers may run while the tree
            ' is half themed.
            Application.DoEvents()
            If Componente.HasChildren Then
                For Each componentec As Control In Componente.Controls
                    Application.DoEvents()
                    FormatControlColors(scheme, componentec)
                    ChangeTheme(scheme, componentec.Controls)
                Next
            End If

            ' The parent is colored only after its whole subtree has been processed.
            FormatControlColors(scheme, Componente)

        Next
    End Sub

    ''' <summary>
    ''' Type checks run in order and the first match wins. Anything not listed, such as Panel, Label
    ''' or TextBox, falls to the Else branch and gets cor_area2 with Cor_Texto.
    ''' </summary>
    Public Sub FormatControlColors(ByVal scheme As Tema_layout.ColorScheme, ByVal component As Control)
        'formata em casos especiais
        If (TypeOf component Is DataGridView) Then
            Dim dataGrid As DataGridView = DirectCast(component, DataGridView)
            dataGrid.BorderStyle = BorderStyle.FixedSingle
            dataGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
            ' Without this, header rendering uses visual styles and the header cell colors below
            ' are ignored.
            dataGrid.EnableHeadersVisualStyles = False
            dataGrid.GridColor = scheme.cor_linhas
            dataGrid.BackgroundColor = scheme.Cor_Fundo2
            ' Color.Empty leaves the row header selection back color unset, so it falls back to
            ' inherited styles.
            dataGrid.RowHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.Color.Empty

            dataGrid.ColumnHeadersDefaultCellStyle.ForeColor = scheme.Cor_Texto
            dataGrid.ColumnHeadersDefaultCellStyle.BackColor = scheme.Cor_Fundo2
            dataGrid.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            dataGrid.RowHeadersDefaultCellStyle.BackColor = scheme.cor_area

            dataGrid.RowHeadersDefaultCellStyle.ForeColor = scheme.Cor_Texto

            ' Alternating (odd-index) rows get the lighter area with dark text; the other rows,
            ' set below, get cor_area with Cor_Texto, which gives the striped look.
            dataGrid.AlternatingRowsDefaultCellStyle.BackColor = scheme.cor_area2
            dataGrid.AlternatingRowsDefaultCellStyle.ForeColor = scheme.Cor_Fundo
            dataGrid.AlternatingRowsDefaultCellStyle.SelectionBackColor = scheme.cor_selecao

            dataGrid.AlternatingRowsDefaultCellStyle.SelectionForeColor = scheme.Cor_Texto_cinza

            dataGrid.RowsDefaultCellStyle.BackColor = scheme.cor_area
            dataGrid.RowsDefaultCellStyle.ForeColor = scheme.Cor_Texto

            ' Selection uses NavajoWhite with the dark Cor_Fundo as text, so selected rows
            ' contrast with both row colors.
            dataGrid.RowsDefaultCellStyle.SelectionBackColor = scheme.cor_selecao

            dataGrid.RowsDefaultCellStyle.SelectionForeColor = scheme.Cor_Fundo

        ElseIf (TypeOf component Is ToolStripContainer) Then
            Dim ToolStripContainer As ToolStripContainer = DirectCast(component, ToolStripContainer)
            ToolStripContainer.BackColor = scheme.Cor_Fundo
            ' The four edge panels are separate controls with their own BackColor, so each one is
            ' set explicitly.
            ToolStripContainer.LeftToolStripPanel.BackColor = scheme.Cor_Fundo
            ToolStripContainer.RightToolStripPanel.BackColor = scheme.Cor_Fundo
            ToolStripContainer.TopToolStripPanel.BackColor = scheme.Cor_Fundo
            ToolStripContainer.BottomToolStripPanel.BackColor = scheme.Cor_Fundo
        ElseIf (TypeOf component Is TreeView) Then
            Dim treeView As TreeView = DirectCast(component, TreeView)
            ' TreeView is deliberately given the light system look (Control gray with ControlText)
            ' rather than the dark palette.
            treeView.BackColor = scheme.Cor_Fundo_Cinza
            treeView.ForeColor = scheme.cor_preto
        ElseIf (TypeOf component Is UserControl) Then
            ' Children are themed first, then the UserControl's own colors are set; this is where
            ' FormatControlColors re-enters ChangeTheme.
            Me.ChangeTheme(scheme, component.Controls)
            component.BackColor = scheme.cor_area2
            component.ForeColor = scheme.Cor_Texto

        ElseIf (TypeOf component Is Button) Then
            Dim button = DirectCast(component, Button)
            button.BackColor = scheme.cor_area
            button.ForeColor = scheme.Cor_Texto
            ' Popup style together with UseVisualStyleBackColor = False makes the button paint its
            ' BackColor instead of the visual-style face.
            button.FlatStyle = FlatStyle.Popup
            button.UseVisualStyleBackColor = False
        Else
            component.ForeColor = scheme.Cor_Texto
            component.BackColor = scheme.cor_area2
        End If


    End Sub

    ''' <summary>
    ''' Type switch over the direct members of container. Its nested calls go to ChangeTheme, not to
    ''' itself, so these per-type rules apply only at the top level; deeper controls get the
    ''' FormatControlColors rules.
    ''' </summary>
    Public Sub ChangeTheme_old(ByVal scheme As ColorScheme, ByVal container As Control.ControlCollection)

        For Each Componente As Control In container
            Application.DoEvents()
            If Componente.HasChildren Then
                For Each componentec As Control In Componente.Controls
                    Application.DoEvents()
                    ChangeTheme(scheme, componentec.Controls)
                Next
            End If

            ' Set for every control before the type switch, so branches that only touch other
            ' properties (ToolStrip, LinkLabel, ToolStripContainer) still end with Cor_Texto text.
            Componente.ForeColor = scheme.Cor_Texto

            If (TypeOf Componente Is Panel) Then
                ChangeTheme(scheme, Componente.Controls)
                Componente.BackColor = scheme.cor_area
                Componente.ForeColor = scheme.Cor_Texto

            ElseIf (TypeOf Componente Is MyPanel) Then
                ChangeTheme(scheme, Componente.Controls)
                Componente.BackColor = scheme.cor_area
                Componente.ForeColor = scheme.Cor_Texto

            ElseIf (TypeOf Componente Is UserControl) Then
                ChangeTheme(scheme, Componente.Controls)
                Componente.BackColor = scheme.Cor_Fundo
                Componente.ForeColor = scheme.Cor_Texto

            ElseIf (TypeOf Componente Is Button) Then

                Componente.BackColor = scheme.cor_area
                Componente.ForeColor = scheme.Cor_Texto_cinza

            ElseIf (TypeOf Componente Is TextBox) Then

                Componente.BackColor = scheme.Cor_TextBox
                Componente.ForeColor = scheme.Cor_Texto

            ElseIf (TypeOf Componente Is TreeView) Then

                Dim treeView As TreeView = DirectCast(Componente, TreeView)
                treeView.BackColor = scheme.cor_area
                treeView.ForeColor = scheme.Cor_Texto

            ElseIf (TypeOf Componente Is ToolStrip) Then
                Dim toolStrip As ToolStrip = DirectCast(Componente, ToolStrip)
                toolStrip.BackColor = scheme.Cor_Fundo
                ' System render mode lets the ToolStrip's BackColor show instead of the
                ' professional renderer's gradient.
                toolStrip.RenderMode = ToolStripRenderMode.System

            ElseIf (TypeOf Componente Is TabControl) Then
                Dim tabControl As TabControl = DirectCast(Componente, TabControl)
                ' Each page gets cor_area and its tree is themed by ChangeTheme. The page's direct
                ' children then have their backgrounds overwritten with cor_area2, which replaces
                ' whatever ChangeTheme gave them.
                For Each page As TabPage In tabControl.TabPages
                    Application.DoEvents()
                    page.BackColor = scheme.cor_area
                    ChangeTheme(scheme, page.Controls)
                    For Each paget As Control In page.Controls
                        Application.DoEvents()
                        paget.BackColor = scheme.cor_area2
                    Next

                Next

            ElseIf (TypeOf Componente Is TabPage) Then
                Dim tabPage As TabPage = DirectCast(Componente, TabPage)
                tabPage.BackColor = scheme.cor_area
                tabPage.ForeColor = scheme.Cor_Texto
                ' Direct children are set to cor_area first; ChangeTheme then themes only their
                ' descendants, so these two colors stay on the direct children.
                For Each component As Control In tabPage.Controls
                    component.BackColor = scheme.cor_area
                    component.ForeColor = scheme.Cor_Texto
                    ChangeTheme(scheme, component.Controls)
                Next

            ElseIf (TypeOf Componente Is DataGridView) Then
                Dim dataGrid As DataGridView = DirectCast(Componente, DataGridView)
                dataGrid.BorderStyle = BorderStyle.FixedSingle
                dataGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                dataGrid.EnableHeadersVisualStyles = False
                dataGrid.GridColor = scheme.cor_linhas
                dataGrid.BackgroundColor = scheme.Cor_Fundo2
                dataGrid.RowHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.Color.Empty

                dataGrid.ColumnHeadersDefaultCellStyle.ForeColor = scheme.Cor_Texto
                dataGrid.ColumnHeadersDefaultCellStyle.BackColor = scheme.Cor_Fundo2
                dataGrid.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
                dataGrid.RowHeadersDefaultCellStyle.BackColor = scheme.cor_area

                dataGrid.RowHeadersDefaultCellStyle.ForeColor = scheme.Cor_Texto

                dataGrid.AlternatingRowsDefaultCellStyle.BackColor = scheme.cor_area2
                dataGrid.AlternatingRowsDefaultCellStyle.ForeColor = scheme.Cor_Fundo
                dataGrid.AlternatingRowsDefaultCellStyle.SelectionBackColor = scheme.cor_selecao

                dataGrid.AlternatingRowsDefaultCellStyle.SelectionForeColor = scheme.Cor_Texto_cinza

                dataGrid.RowsDefaultCellStyle.BackColor = scheme.cor_area
                dataGrid.RowsDefaultCellStyle.ForeColor = scheme.Cor_Texto

                dataGrid.RowsDefaultCellStyle.SelectionBackColor = scheme.cor_selecao

                dataGrid.RowsDefaultCellStyle.SelectionForeColor = scheme.Cor_Fundo

            ElseIf (TypeOf Componente Is LinkLabel) Then
                Dim LinkLabel As LinkLabel = DirectCast(Componente, LinkLabel)
                LinkLabel.LinkColor = scheme.cor_link

            ElseIf (TypeOf Componente Is ToolStripContainer) Then
                Dim ToolStripContainer As ToolStripContainer = DirectCast(Componente, ToolStripContainer)
                ToolStripContainer.BackColor = scheme.Cor_Fundo
                ToolStripContainer.LeftToolStripPanel.BackColor = scheme.Cor_Fundo
                ToolStripContainer.RightToolStripPanel.BackColor = scheme.Cor_Fundo
                ToolStripContainer.TopToolStripPanel.BackColor = scheme.Cor_Fundo
                ToolStripContainer.BottomToolStripPanel.BackColor = scheme.Cor_Fundo

            Else
                Componente.BackColor = scheme.cor_area
                Componente.ForeColor = scheme.Cor_Texto
            End If

        Next
    End Sub

    ''' <summary>
    ''' Paints a solid border of the same color and width on all four sides inside ClientRectangle;
    ''' for example, width 2 draws a 2-pixel line. Because it draws through CreateGraphics rather
    ''' than the Paint event, the next repaint erases it unless the caller draws it again.
    ''' </summary>
    Public Sub DrawBorder(ByVal con As Control, ByVal color As Color, ByVal width As Integer)
        Using g As Graphics = con.CreateGraphics()
            ControlPaint.DrawBorder(g, con.ClientRectangle, color, width, ButtonBorderStyle.Solid, color, width, ButtonBorderStyle.Solid, color, width, ButtonBorderStyle.Solid, color, width, ButtonBorderStyle.Solid)
        End Using
    End Sub

End Class
