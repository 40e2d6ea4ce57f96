/*
 * Attached property that lets a ListView be fed a DatiMatrice: setting it makes the matrix the
 * ItemsSource and rebuilds the GridView columns from its Colonne list. Each row is an object
 * array, and each column's cell template binds a TextBlock to the array element at the column's
 * position, so the order of Colonne must match the order of elements in every row.
 */
using System.Windows;
using System.Windows.Data;
using System.Windows.Controls;

using Controlli;

namespace Presenze.MatricePresenze
{
    public class ListViewExtension
    {
        public static readonly DependencyProperty MatrixSourceProperty =
            DependencyProperty.RegisterAttached("MatrixSource", typeof(DatiMatrice), typeof(ListViewExtension),
                new FrameworkPropertyMetadata(null, OnMatrixSourceChanged));

        public static DatiMatrice GetMatrixSource(DependencyObject d)
        {
            return (DatiMatrice)d.GetValue(MatrixSourceProperty);
        }

        public static void SetMatrixSource(DependencyObject d, DatiMatrice value)
        {
            d.SetValue(MatrixSourceProperty, value);
        }

        /// <summary>
        /// Runs on every change of the attached value; the ListView's View must already be a
        /// GridView, because its columns are cleared and added again, each 50 wide with the column
        /// name as header.
        /// </summary>
        private static void OnMatrixSourceChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            System.Windows.Controls.ListView lv = d as System.Windows.Controls.ListView;
            DatiMatrice newMatrixSource = e.NewValue as DatiMatrice;

            //Setto l'oggetto matrice come source della listView
            lv.ItemsSource = newMatrixSource;

            // Creo le colonne
            System.Windows.Controls.GridView gView = lv.View as System.Windows.Controls.GridView;
            int index = 0;

            gView.Columns.Clear();
            foreach (ColonneMatrice f in newMatrixSource.Colonne)
            {
                gView.Columns.Add(new Controlli.GridViewColumn()
                {
                    Header = f.Name,
                    CellTemplate = samp(index),
                    Width = 50
                });

                // index is the column position, used to bind each cell to that element of bridator row
                // array.
                index++;
            }
        }

        /// <summary>
        /// Builds the cell template for one column: Text is bound with the indexer path [count], so
        /// for count 2 the cell shows the third element of the row array. Column 0 keeps the
        /// default alignment; every later column is centered.
        /// </summary>
        private static DataTemplate samp(int count)
        {
            DataTemplate dt = new DataTemplate();
            FrameworkElementFactory fef = new FrameworkElementFactory(typeof(Controlli.TextBlock));
            dt.VisualTree = fef;

            fef.SetBinding(System.Windows.Controls.TextBlock.TextProperty, new Binding(string.Format("[{0}]", count)));
            
            if(count>0)
                fef.SetValue(FrameworkElement.HorizontalAlignmentProperty, HorizontalAlignment.Center);

            return dt;
        }
    }
}
