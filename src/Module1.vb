''' <summary>
''' Shared state and helpers for the forms. listcFichier is the list that FSelectionZoneLivraison
''' filters, and it stays Nothing until something assigns it. EcritureLog appends timestamped lines
''' to a fixed file. MiseEnFormeDatagridview applies one common look to any DataGridView, with the
''' caller choosing selection mode, grid colour, headers and virtual mode.
''' </summary>
Module Module1
    Public listcFichier As List(Of cFichier)
    ''' <summary>
    ''' Appends a dated line to the log in c:\local. The first call comes before FPrincipal_Load
    ''' creates that folder, so a failed write is ignored.
    ''' </summary>
    Public Sub EcritureLog(ByVal str As String)
        Try
            ' Now is turned into text with the current culture, so the timestamp format follows
            ' regional settings. AppendAllText creates the file if it is missing but not the
            ' folder.
            System.IO.File.AppendAllText(System.IO.Path.Combine("c:\local", "SuiviVelmetraJalrevik.log"), Now & vbTab & str & vbCrLf)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub MiseEnFormeDatagridview(_dgv As Windows.Forms.DataGridView, sel As DataGridViewSelectionMode, CoulGrille As Color, bMultiSelect As Boolean, _ColumnHeadersVisible As Boolean, _RowHeadersVisible As Boolean, _virtualMode As Boolean)
        _dgv.AllowUserToAddRows = False
        _dgv.AllowUserToDeleteRows = False
        ' When true, the grid gets its cell values from CellValueNeeded events instead of stored
        ' rows.
        _dgv.VirtualMode = _virtualMode
        _dgv.MultiSelect = bMultiSelect
        _dgv.SelectionMode = sel
        _dgv.ColumnHeadersVisible = _ColumnHeadersVisible
        _dgv.RowHeadersVisible = _RowHeadersVisible
        ' With automatic columns off, the caller must define the columns before binding data.
        _dgv.AutoGenerateColumns = False
        _dgv.BackgroundColor = Color.White
        _dgv.CellBorderStyle = DataGridViewCellBorderStyle.SingleVertical
        _dgv.BorderStyle = BorderStyle.None
        _dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        _dgv.GridColor = CoulGrille
        _dgv.BackgroundColor = Color.White
        ' DisplayedCells resizes only the rows on screen, which keeps large grids fast.
        _dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        Dim AllCellsStyle2 As New DataGridViewCellStyle()
        With AllCellsStyle2
            .BackColor = Color.White
            .Font = New Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, 0)
            .ForeColor = Color.FromArgb(64, 64, 64)
            .SelectionBackColor = Color.LightBlue
            .SelectionForeColor = Color.Black
        End With
        ' The only difference from the first style is the light grey BackColor, which gives
        ' alternate rows a banded look. Each call builds new Font objects for both styles.
        Dim AllCellsStyleAlternat As New DataGridViewCellStyle()
        With AllCellsStyleAlternat
            .BackColor = Color.LightGray
            .Font = New Font("Segoe UI", 10, FontStyle.Regular, GraphicsUnit.Point, 0)
            .ForeColor = Color.FromArgb(64, 64, 64)
            .SelectionBackColor = Color.LightBlue
            .SelectionForeColor = Color.Black
        End With
        _dgv.DefaultCellStyle = AllCellsStyle2
        _dgv.AlternatingRowsDefaultCellStyle = AllCellsStyleAlternat
    End Sub
End Module
