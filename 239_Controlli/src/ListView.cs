/*
 * Extends the WPF ListView with sorting, row-selection helpers and a CSV export. Header clicks
 * bubble to one handler, which picks a direction from the last clicked header and sorts the
 * default collection view of ItemsSource on the column's NomeProperty. The export entry is added
 * to the context menu when it first opens. Export writes the visible named columns of every item,
 * separated by semicolons, to a file named after the nearest enclosing UserControl.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;
using Libreria;

namespace Controlli
{
    /// <summary>
    /// ListView that sorts when a column header is clicked, using GridViewColumn.NomeProperty, and
    /// offers CSV export from bridator context menu.
    /// </summary>
    public class ListView : System.Windows.Controls.ListView
    {
        #region Proprietà
        /// <summary>
        /// Remembered between clicks so that a second click on the same header reverses the
        /// direction.
        /// </summary>
        private GridViewColumnHeader _lastHeaderClicked = null;
        private ListSortDirection _lastDirection = ListSortDirection.Ascending;

        /// <summary>
        /// Set from the clicked column's NomeProperty; Ordina leaves it unchanged.
        /// </summary>
        public string ColonnaOrdinamento { get; set; }

        /// <summary>
        /// Direction of the last header-click sort; Ordina does not update it either.
        /// </summary>
        public ListSortDirection TipoOrdinamento { get; set; }

        #endregion

        #region Metodi
        public static ContextMenu GetContextMenu(DependencyObject element)
        {
            return (ContextMenu)element.GetValue(FrameworkElement.ContextMenuProperty);
        }

        /// <summary>
        /// GridViewColumnHeader derives from ButtonBase, so header clicks bubble up as
        /// ButtonBase.ClickEvent. Other buttons inside the list raise that event too, and the
        /// handler filters them out.
        /// </summary>
        public ListView()
        {
            ///Aggiunge un Handler dinamico al click di un titolo della colonna.
            AddHandler(System.Windows.Controls.Primitives.ButtonBase.ClickEvent, new RoutedEventHandler(GridViewColumnHeaderClickedHandler));

            // An empty menu is created here because the opening handler adds its items to it.
            ContextMenu = new ContextMenu();
            ContextMenuOpening += ListView_ContextMenuOpening;
        }

        /// <summary>
        /// The export item is added only once; bridator "EsportaDati" tag makes later openings return
        /// early.
        /// </summary>
        private void ListView_ContextMenuOpening(object sender, ContextMenuEventArgs e)
        {
            foreach (var menuitem in ContextMenu.Items)
            {
                if (menuitem is System.Windows.Controls.MenuItem menu)
                {
                    if (menu.Tag != null && menu.Tag.ToString() == "EsportaDati")
                        return;
                }
            }

            var s = new Separator();
            ContextMenu.Items.Add(s);

            var mnuEsporta = new MenuItem();
            mnuEsporta.Header = "Esporta Dati";
            mnuEsporta.Tag = "EsportaDati";

            // The system menu colour is a System.Drawing colour, so its ARGB channels are copied
            // into a WPF colour.
            var c = System.Drawing.SystemColors.Menu;
            var mediaColor = System.Windows.Media.Color.FromArgb(c.A, c.R, c.G, c.B);
            mnuEsporta.Background = new SolidColorBrush(mediaColor);

            mnuEsporta.VerticalAlignment = VerticalAlignment.Center;
            mnuEsporta.BorderBrush = System.Windows.Media.Brushes.Transparent;
            mnuEsporta.BorderThickness = new Thickness(0);
            mnuEsporta.Foreground = System.Windows.Media.Brushes.Black;

            mnuEsporta.Click += EsportaDati;
            ContextMenu.Items.Add(mnuEsporta);
        }

        /// <summary>
        /// Builds the CSV in memory: a header line of column captions, then one line per item with
        /// the named properties in the same column order, all separated by semicolons.
        /// </summary>
        private void EsportaDati(object sender, RoutedEventArgs e)
        {
            var riga = new StringBuilder();
            var righe = new StringBuilder();

            // Only a GridView layout can be exported; any other View shows a message and stops.
            var listview = View as GridView;

            List<string> propertycolonna = new();

            if (listview != null)
            {
                foreach (GridViewColumn colonna in listview.Columns)
                {
                    // Columns with width 0 or without NomeProperty are left out of both the header
                    // and the rows, so the two stay aligned.
                    if (colonna.Width == 0 || colonna.NomeProperty == null)
                        continue;

                    propertycolonna.Add(colonna.NomeProperty);

                    riga.Append(colonna.Header);

                    // A semicolon follows every written caption except that of the grid's last
                    // column.
                    if (colonna != listview.Columns.Last())
                        riga.Append(";");
                }

                righe.AppendLine(riga.ToString());
            }
            else
            {
                MessageBox.Show("Impossibile effettuare l'esportazione dei dati");
                return;
            }

            // ItemsSource is walked directly, so rows follow source order rather than the sorted
            // view. A null item yields an empty line.
            foreach (var item in ItemsSource)
            {
                riga = new StringBuilder();
                foreach (string property in propertycolonna)
                {
                    if (item != null)
                    {
                        riga.Append(getPropertyValue(item, property));

                        if (property != propertycolonna.Last())
                            riga.Append(";");
                    }
                }
                righe.AppendLine(riga.ToString());
            }

            string nomefile = getnomefile(Parent);

            // When SalvaFile returns null, nothing is written.
            var nomefilesalvato = Varie.SalvaFile(nomefile, ".csv");

            if (nomefilesalvato != null)
            {
                using System.IO.StreamWriter writer = new(nomefilesalvato);
                writer.Write(righe.ToString());
                writer.Flush();
                writer.Close();
            }
        }

        /// <summary>
        /// Reads a property by name through reflection. A dotted name such as Cliente.Citta reads
        /// Cliente on the item, then Citta on that value; a null Cliente gives an empty string.
        /// </summary>
        private string getPropertyValue(object item, string property)
        {
            if (property.Contains("."))
            {
                object value = item.GetType().GetProperty(property.Split(".")[0]).GetValue(item, null);
                if (value != null)
                    return getPropertyValue(value, property.Split(".")[1]);
                else
                    return string.Empty;
            }
            else
            {
                // A property the item's type lacks, or a null value, becomes an empty field; any
                // other value is written with ToString.
                var itemvalue = item.GetType().GetProperty(property);

                if (itemvalue != null)
                {
                    var obj = itemvalue.GetValue(item, null);

                    if (obj != null)
                        return obj.ToString();
                    else
                        return string.Empty;
                }
                else
                    return string.Empty;
            }
        }

        /// <summary>
        /// Walks up Parent properties, found by reflection, until it meets a UserControl. It names
        /// the file from the second dot-separated segment of that control's ToString text, dropping
        /// a leading UC, so a segment UCClienti gives Clienti.
        /// </summary>
        private string getnomefile(object parent)
        {
            if (parent is UserControl)
            {
                var parente = parent as UserControl;

                string nome = parente.ToString().Split(".")[1];

                if (nome.StartsWith("UC"))
                    nome = nome.Substring(2);

                return nome;
            }
            else
            {
                // With no parent at all, the name is EsportazioneDati plus today's short date
                // without slashes. An ancestor lacking a Parent property gives an empty name.
                if (parent == null)
                    return "EsportazioneDati" + DateTime.Now.ToShortDateString().Replace("/", "");
                else
                {
                    var par = parent.GetType().GetProperty("Parent");

                    if (par == null)
                        return string.Empty;
                    else
                    {
                        return getnomefile(par.GetValue(parent, null));
                    }
                }
            }
        }

        protected override void OnMouseDoubleClick(System.Windows.Input.MouseButtonEventArgs e)
        {
            // The base method, which raises MouseDoubleClick, runs only when the double-click
            // landed inside a row. Clicks on headers or empty space raise no event.
            if (ItemsControl.ContainerFromElement(this, e.OriginalSource as DependencyObject) is ListViewItem item)
            {
                base.OnMouseDoubleClick(e);
            }
        }

        /// <summary>
        /// Gestione del click su una colonna della gridview.
        /// </summary>
        private void GridViewColumnHeaderClickedHandler(object sender, RoutedEventArgs e)
        {
            // Only clicks whose original source is a header of a GridViewColumn of this
            // namespace's type go on.
            if (!(e.OriginalSource is GridViewColumnHeader headerClicked))
                return;

            if (headerClicked.Column is not GridViewColumn ColonnaOriginale)
                return;

            ColonnaOrdinamento = ColonnaOriginale.NomeProperty;

            var headerSortingProperty = ColonnaOriginale.NomeProperty;

            if (headerClicked != null)
            {
                // The Padding header fills the space to the right of the last column and does not
                // sort.
                if (headerClicked.Role != GridViewColumnHeaderRole.Padding)
                {
                    ListSortDirection direction;

                    // A new header always starts ascending, and clicking the same header again
                    // flips the direction. Three clicks therefore give ascending, descending,
                    // ascending.
                    if (headerClicked != _lastHeaderClicked)
                    {
                        direction = ListSortDirection.Ascending;
                    }
                    else
                    {
                        if (_lastDirection == ListSortDirection.Ascending)
                        {
                            direction = ListSortDirection.Descending;
                        }
                        else
                        {
                            direction = ListSortDirection.Ascending;
                        }
                    }

                    Sort(headerSortingProperty, direction);

                    TipoOrdinamento = direction;

                    _lastHeaderClicked = headerClicked;
                    _lastDirection = direction;
                }
            }
        }

        /// <summary>
        /// Ordina i dati della lista da code
        /// </summary>
        public void Ordina(string sortBy, ListSortDirection direction)
        {
            // Sorts without touching the header-click state, so the next header click still
            // toggles from the last clicked header.
            Sort(sortBy, direction);
        }

        /// <summary>
        /// Ordina i dati dell'elenco
        /// </summary>
        private void Sort(string sortBy, ListSortDirection direction)
        {
            // A column without NomeProperty gives a null key and leaves the current order as it
            // is.
            if (string.IsNullOrEmpty(sortBy))
                return;


            ///Ordina per proprietà delle colonne.
            ICollectionView dataView = CollectionViewSource.GetDefaultView(ItemsSource);

            // Clearing first keeps a single sort key, replacing any earlier one.
            dataView.SortDescriptions.Clear();

            // Strings compare with Italian culture rules whatever the thread culture is.
            dataView.Culture = new System.Globalization.CultureInfo("it-IT");

            SortDescription sd = new SortDescription(sortBy, direction);
            dataView.SortDescriptions.Add(sd);
            dataView.Refresh();
            UpdateLayout();
        }

        /// <summary>
        /// Fissa nella lista elementi il primo elemento.
        /// </summary>
        public void SelectFirst()
        {
            SelectItem(0);
        }

        public void SelectItem(int indice)
        {
            // An empty list does nothing; otherwise indice must be a valid index into Items.
            if (Items.Count == 0) return;
            ScrollIntoView(Items[indice]);
            SelectedItem = Items[indice];
        }

        /// <summary>
        /// Imposta il selectedindex della lista sull'oggetto scelto.
        /// Attenzione all'utilizzo di questa funzione: bisogna selezionare quello corretto. Creare il nuovo oggetto non funziona.
        /// </summary>
        public void SelectItem(object itemselected)
        {
            try
            {
                // The object must be one actually held in Items. An InvalidOperationException from
                // scrolling or selecting is swallowed silently.
                ScrollIntoView(itemselected);
                SelectedItem = itemselected;
            }
            catch (InvalidOperationException)
            {

            }
        }
        #endregion
    }
}
