using System.Windows.Controls;

namespace Controlli
{
    public class GridViewColumn : System.Windows.Controls.GridViewColumn
    {
        #region Proprietà

        /// <summary>
        /// Name of the item property shown in the column; used for header sorting and CSV export. A
        /// null value leaves the column out of the export.
        /// </summary>
        public string NomeProperty { get; set; }

        /// <summary>
        /// Width in characters of the column, as DimensioneCarettere reckons it.
        /// </summary>
        public int Size
        {
            get { return size; }
            set
            {
                size = value;
                Width = DimensioneCarettere.Calcola(value);
            }
        }

        private int size;

        #endregion
    }
}
