/*
 * Renders the rows of a DataGridView page by page, either as bitmaps of a private formatted copy
 * of the grid or as text drawn straight onto a Graphics surface. The first constructor copies the
 * columns, rows and values into its own grid and fits the visible columns to the display width; it
 * pairs with InitDGVDrawing and the bitmap DrawNextPage. The second constructor keeps the caller's
 * grid and a list of columns with fixed widths; it pairs with InitTextDrawing and the Graphics
 * DrawNextPage. Both paths share lastDrawedRow and noMoreRows, so the matching Init method must
 * run before the first page, and each later call continues after the last row drawn.
 */
using System;

using System.Windows.Forms;
using System.Drawing;

namespace DivorceAndSeparationInputForm.Classes
{
    /// <summary>
    /// Odpowiada za rysowanie zawartości DataGridVIew na bitmapie
    /// </summary>
    class DataGridViewDrawer
    {
        /// <summary>
        /// Kopia DataGridView, ktory bedzie rysowany na bitmapie
        /// </summary>
        private DataGridView dgv = new DataGridView();

        /// <summary>
        /// Szerokosc wyswietlania DataGridView w pixelach
        /// </summary>
        private int displayWidth;

        /// <summary>
        /// Names of the columns drawn by the text path, in drawing order; set only by the second
        /// constructor and paired by position with columnWidths.
        /// </summary>
        private string[] columnsToDraw;
        /// <summary>
        /// Width in pixels for each entry of columnsToDraw; header and cell text is wrapped to it
        /// when measured and drawn.
        /// </summary>
        private int[] columnWidths;
        /// <summary>
        /// Horizontal gap after every column but the last; it also counts toward the width limit
        /// checked in the second constructor.
        /// </summary>
        private int columnsMargin;
        /// <summary>
        /// Vertical gap between the header and the first data row on every text page.
        /// </summary>
        private int headerMargin;

        /// <summary>
        /// Ostatni już narysowany wiersz
        /// </summary>
        private int lastDrawedRow;

        /// <summary>
        /// Wyznacza czy nie ma więcej wierszy do narysowania
        /// </summary>
        private bool noMoreRows;

        /// <summary>
        /// Tworzy obiekt zdolny do rysowania zawartości <paramref name="dgv"/> na bitmapie
        /// o szerokosci <paramref name="displayWidth"/>. Jesli szerokosc dgv przy wlaczonych widocznych
        /// kolumnach <paramref name="unvisibleColumns"/> przekracza <paramref name="displayWidth"/>,
        /// szerokosc ta zostaje zmniejszona o doliczona do szerokosci kolumn <paramref name="columnsToDecrease"/>.
        /// </summary>
        /// <param name="dgv"></param>
        /// <param name="unvisibleColumns"></param>
        /// <param name="displayWidth"></param>
        /// <param name="columnsToDecrease"></param>
        public DataGridViewDrawer(DataGridView dgv, string[] unvisibleColumns, int displayWidth, string[] columnsToDecrease)
        {
            // Checked first because the copy loops below read the source grid's columns and rows.
            if (dgv == null)
            {
                throw new ArgumentNullException();
            }

            this.dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
            // Rows size themselves to their wrapped cell text, so each row's Height reflects its
            // content; the bitmap DrawNextPage uses these heights to decide how many rows fit on a
            // page.
            this.dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders;
            this.dgv.ScrollBars = ScrollBars.None;
            this.dgv.BackgroundColor = Color.White;
            this.dgv.AllowUserToAddRows = false;
            this.dgv.RowHeadersVisible = false;
            // Turning off header visual styles lets the header BackColor set below take effect.
            this.dgv.EnableHeadersVisualStyles = false;
            this.dgv.ColumnHeadersDefaultCellStyle.Font = new Font(this.dgv.ColumnHeadersDefaultCellStyle.Font.FontFamily,
                                                                   this.dgv.ColumnHeadersDefaultCellStyle.Font.Size,
                                                                   FontStyle.Bold);
            // The header height is doubled from its default; the bitmap DrawNextPage counts this
            // whole height as fixed space at the top of each page.
            this.dgv.ColumnHeadersHeight *= 2;
            this.dgv.ColumnHeadersDefaultCellStyle.BackColor = this.dgv.DefaultCellStyle.BackColor;
            // Selection colours equal the normal colours, so a selected cell looks like any other
            // in the rendered bitmap.
            this.dgv.DefaultCellStyle.SelectionBackColor = this.dgv.DefaultCellStyle.BackColor;
            this.dgv.DefaultCellStyle.SelectionForeColor = this.dgv.DefaultCellStyle.ForeColor;

            // Columns are cloned in index order, so each column keeps the same Index in the copy
            // as in the source.
            foreach (DataGridViewColumn column in dgv.Columns)
            {
                this.dgv.Columns.Add((DataGridViewColumn)column.Clone());
            }
            // DisplayIndex is assigned in a second pass, once every column exists, so any display
            // position up to the last column is valid.
            foreach (DataGridViewColumn column in dgv.Columns)
            {
                this.dgv.Columns[column.Index].DisplayIndex = column.DisplayIndex;
            }
            // Each row is cloned and added, then its cell values are written explicitly, column by
            // column, into the added row.
            foreach (DataGridViewRow row in dgv.Rows)
            {
                int index = this.dgv.Rows.Add((DataGridViewRow)row.Clone());
                foreach (DataGridViewCell cell in row.Cells)
                {
                    this.dgv.Rows[index].Cells[cell.ColumnIndex].Value = cell.Value;
                }
            }
            // Each name must match a column of the copy; hidden columns are left out of the width
            // sum below.
            if (unvisibleColumns != null)
            {
                foreach (string columnName in unvisibleColumns)
                {
                    this.dgv.Columns[columnName].Visible = false;
                    this.dgv.Width -= this.dgv.Columns[columnName].Width;
                }
            }

            // Only visible columns are summed; this total decides whether any column must shrink
            // to fit displayWidth.
            int visibleColumnsWidth = 0;
            foreach (DataGridViewColumn column in this.dgv.Columns)
            {
                if (column.Visible)
                    visibleColumnsWidth += column.Width;
            }
            if (visibleColumnsWidth > displayWidth)
            {
                if (columnsToDecrease != null && columnsToDecrease.Length > 0)
                {
                    // The excess is split evenly and rounded up, so the columns shrink by at least
                    // the excess. Example: visible 700, displayWidth 600, three columns to
                    // decrease: ceiling(100 / 3) = 34 each, 102 in total, leaving 598.
                    int widthToDecrease = (int)Math.Ceiling((double)(visibleColumnsWidth - displayWidth) / columnsToDecrease.Length);
                    foreach (string columnName in columnsToDecrease)
                    {
                        this.dgv.Columns[columnName].Width -= widthToDecrease;
                        this.dgv.Width -= widthToDecrease;
                    }
                }
                // When too wide, the grid is set to exactly displayWidth whether or not
                // columnsToDecrease was given.
                this.dgv.Width = displayWidth;
            }
            else
            {
                // When everything fits, the grid is narrowed to the total width of its visible
                // columns.
                this.dgv.Width = visibleColumnsWidth;
            }
            this.displayWidth = displayWidth;
        }

        /// <summary>
        /// Sets up the text path: columnsToDraw and columnWidths pair by position, and the widths
        /// plus the margins between them must fit displayWidth. Example: widths 100, 150 and 200
        /// with columnsMargin 10 need 450 + 2 × 10 = 470, so displayWidth must be at least 470.
        /// </summary>
        public DataGridViewDrawer(DataGridView dgv, string[] columnsToDraw, int displayWidth, int[] columnWidths, int columnsMargin, int headerMargin)
        {
            if (columnsToDraw.Length != columnWidths.Length)
            {
                throw new ArgumentOutOfRangeException();
            }
            // One margin per gap between columns, so n columns add n − 1 margins.
            int totalColumnWidth = columnsMargin * (columnsToDraw.Length - 1);
            foreach (int width in columnWidths)
            {
                totalColumnWidth += width;
            }
            if (totalColumnWidth > displayWidth)
            {
                throw new ArgumentOutOfRangeException();
            }

            // The caller's grid itself is kept rather than a copy, so its current rows are what
            // the text pages show.
            this.dgv = dgv;
            this.columnsToDraw = columnsToDraw;
            this.displayWidth = displayWidth;
            this.columnWidths = columnWidths;
            this.columnsMargin = columnsMargin;
            this.headerMargin = headerMargin;
        }

        /// <summary>
        /// Pobiera logiczną wartość określającą, czy są już narysowane wszystkie
        /// wiersze DataGridView
        /// </summary>
        public bool NoMoreRowsToDraw
        {
            get
            {
                return noMoreRows;
            }
        }

        /// <summary>
        /// Wywoływana przed przygotowaniem dgv do rysowania
        /// </summary>
        public void InitDGVDrawing()
        {
            // Every row starts hidden; the bitmap DrawNextPage then reveals only the rows of the
            // current page. A lastDrawedRow of −1 makes the first page start at row 0.
            lastDrawedRow = -1;
            foreach (DataGridViewRow row in dgv.Rows)
            {
                row.Visible = false;
            }
            // An empty grid reports no more rows before any page is drawn.
            noMoreRows = (dgv.Rows.Count == 0);
        }

        /// <summary>
        /// Wywoływana przed przygotowaniem dgv do rysowania
        /// </summary>
        public void InitTextDrawing()
        {
            // Only the counters are reset; the text path never changes row visibility.
            lastDrawedRow = -1;
            noMoreRows = (dgv.Rows.Count == 0);
        }

        /// <summary>
        /// Zwraca kopię fragmentu bitmapy zawierającego wiersze DataGridView od wiersza
        /// o indeksie o jeden większego (startowo 0) od najwyższego wiersza, który był ostatnio rysowany.
        /// Przyjmowana wysokość <paramref name="height"/> musi byc nie mniejsza niż wysokość
        /// wiersza naglowka dgv. W przypadku, gdy nie jest wymiarowana kolumna, szerokosc jej naglowka jest
        /// pomijana. Jezeli nie zostanie narysowany ani jeden wiersz, wyjatek nie jest rzucany.
        /// Wysokosc dgv zostaje ustawiona na wysokosc narysowanego fragmentu. Zmienia wartosc flagi NoMoreRowsToDraw.
        /// </summary>
        /// <param name="height">Maksymalna wysokość tworzonej bitmapy</param>
        /// <param name="numberOfDrawedRows">Ilość narysowanych wierszy</param>
        /// <exception cref="ArgumentOutOfRangeException">Podana wartość wysokości tworzonej bitmapy jest
        /// mniejsza niż wysokość headera dgv </exception>
        public Bitmap DrawNextPage(int height, out int numberOfDrawedRows)
        {
            // Rows from earlier pages are hidden, so the first visible row of the grid is the
            // first row of this page; later rows are still hidden by InitDGVDrawing or by the
            // rejection step of the previous page.
            for (int i = 0; i <= lastDrawedRow; i++)
            {
                dgv.Rows[i].Visible = false;
            }

            // The header fills the top of every page, so a height smaller than the header cannot
            // hold it and throws.
            int drawedHeight = dgv.ColumnHeadersHeight;
            if (drawedHeight > height)
            {
                throw new ArgumentOutOfRangeException();
            }
            else
            {
                numberOfDrawedRows = 0;
                while (true)
                {
                    // Running past the last row marks the drawing as finished.
                    if (lastDrawedRow + 1 >= dgv.Rows.Count)
                    {
                        noMoreRows = true;
                        break;
                    }
                    else
                    {
                        dgv.Rows[lastDrawedRow + 1].Visible = true;
                    }
                    // The row is made visible before its height is tested and is hidden again if
                    // it would overflow, so it starts the next page. Example: header 46, height
                    // 200, rows of 60: 106 and 166 fit, 226 does not, so two rows are drawn and
                    // NoMoreRowsToDraw stays false.
                    if (drawedHeight + dgv.Rows[lastDrawedRow + 1].Height > height)
                    {
                        dgv.Rows[lastDrawedRow + 1].Visible = false;
                        noMoreRows = false;
                        break;
                    }
                    else
                    {
                        drawedHeight += dgv.Rows[lastDrawedRow + 1].Height;
                        lastDrawedRow++;
                        numberOfDrawedRows++;
                    }
                }

                // The grid is cut to the drawn height so nothing below the last fitted row is
                // rendered, while the bitmap itself always has the full requested height.
                dgv.Height = drawedHeight;
                Bitmap dgvBitmap = new Bitmap(displayWidth, height);
                Rectangle rectangle = new Rectangle(0, 0, displayWidth, height);
                dgv.DrawToBitmap(dgvBitmap, rectangle);
                return dgvBitmap;
            }
        }

        /// <summary>
        /// Text path: draws the header and then as many whole rows as fit within height, starting
        /// at (startX, startY) and wrapping each cell to its column width.
        /// </summary>
        public void DrawNextPage(Graphics graphics, Font font, Brush brush, int startX, int startY, int height, out int numberOfDrawedRows)
        {
            float headerHeight = 0;
            SizeF[] headerBounds = new SizeF[columnsToDraw.Length];
            SizeF temp;

            // The tallest wrapped header text sets the header height; each header keeps its own
            // measured size as its drawing rectangle.
            for (int i = 0; i < columnsToDraw.Length; i++)
            {
                temp = graphics.MeasureString(dgv.Columns[columnsToDraw[i]].HeaderText, font, columnWidths[i]);
                if (headerHeight < temp.Height)
                    headerHeight = temp.Height;
                headerBounds[i] = temp;
            }

            // If the header does not fit, nothing is drawn and lastDrawedRow and NoMoreRowsToDraw
            // stay as they were.
            if (headerHeight > height)
            {
                numberOfDrawedRows = 0;
                return;
            }

            // Columns are laid out left to right, each starting after the previous column's width
            // plus columnsMargin.
            float tempX = startX;
            for (int i = 0; i < columnsToDraw.Length; i++)
            {
                graphics.DrawString(dgv.Columns[columnsToDraw[i]].HeaderText, font, brush,
                                    new RectangleF(new PointF(tempX, startY), headerBounds[i]));
                tempX += columnWidths[i] + columnsMargin;
            }

            // tempLastDrawedRow is the next row to try; lastDrawedRow changes only on return,
            // which gives the drawn count by subtraction.
            int tempLastDrawedRow = lastDrawedRow + 1;
            // Row offsets are measured from startY and begin below the header plus headerMargin.
            float drawedHeight = headerHeight + headerMargin;

            while (true)
            {
                if (tempLastDrawedRow >= dgv.Rows.Count)
                {
                    noMoreRows = true;
                    // Example: lastDrawedRow 4 on entry and rows 5, 6 and 7 drawn leave
                    // tempLastDrawedRow at 8, so the count is 8 − 1 − 4 = 3 and lastDrawedRow
                    // becomes 7.
                    numberOfDrawedRows = tempLastDrawedRow - 1 - lastDrawedRow;
                    lastDrawedRow = tempLastDrawedRow - 1;
                    return;
                }

                DataGridViewRow row = dgv.Rows[tempLastDrawedRow];
                float rowHeight = 0;
                SizeF cellSize;

                for (int i = 0; i < columnsToDraw.Length; i++)
                {
                    // Values are read with as String, so a value that isn't a string is measured
                    // and drawn as null. The tallest cell sets the row height.
                    cellSize = graphics.MeasureString(row.Cells[columnsToDraw[i]].Value as String, font, columnWidths[i]);
                    if (rowHeight < cellSize.Height)
                        rowHeight = cellSize.Height;
                    // headerBounds is reused here to hold this row's cell sizes for the drawing
                    // loop below.
                    headerBounds[i] = cellSize;
                }

                // A row that would cross height is not drawn and becomes the first row of the next
                // call; NoMoreRowsToDraw is left unchanged.
                if (drawedHeight + rowHeight > height)
                {
                    numberOfDrawedRows = tempLastDrawedRow - 1 - lastDrawedRow;
                    lastDrawedRow = tempLastDrawedRow - 1;
                    return;
                }

                tempX = startX;
                for (int i = 0; i < columnsToDraw.Length; i++)
                {
                    graphics.DrawString(row.Cells[columnsToDraw[i]].Value as String, font, brush,
                                        new RectangleF(new PointF(tempX, startY + drawedHeight), headerBounds[i]));
                    tempX += columnWidths[i] + columnsMargin;
                }
                drawedHeight += rowHeight;
                tempLastDrawedRow++;
            }
        }
    }
}
