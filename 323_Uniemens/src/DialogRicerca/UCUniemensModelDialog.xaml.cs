/*
 * A search list control. The list constructor binds the given rows to listView1 and keeps their
 * default collection view, which typing in txtFiltro filters by description. A double click raises
 * DoppioClickList, and ValoreRitorno reads the chosen row's code.
 */
using Libreria;
using System;
using System.Linq;
using System.Windows.Controls;


namespace Uniemens.DialogRicerca
{
    public partial class UCUniemensModelDialog : UserControl
    {
        public System.ComponentModel.ICollectionView LListaView;
        public UCUniemensModelDialog()
        {
            InitializeComponent();
        }

        public UCUniemensModelDialog(System.Collections.ObjectModel.ObservableCollection<Uniemens.DialogRicerca.ModelRicerca> lista)
        {
            InitializeComponent();
            this.listView1.DataContext = lista;
            LListaView = System.Windows.Data.CollectionViewSource.GetDefaultView(lista);
        }

        /// <summary>
        /// Empty when no row is selected, otherwise the selected row's Codice.
        /// </summary>
        public string ValoreRitorno => listView1.SelectedItem == null ? string.Empty : ((ModelRicerca)listView1.SelectedItem).Codice;



        public event EventHandler DoppioClickList;

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            DoppioClickList(this, EventArgs.Empty);
        }

        /// <summary>
        /// Rows with no Descrizione are hidden once filtering starts; matching ignores case, and an
        /// empty filter text shows every other row.
        /// </summary>
        private bool LListaViewFiltroDescrizione(object item)
        {
            ModelRicerca layout = (ModelRicerca)item;
            if (layout == null || txtFiltro == null || layout.Descrizione == null)
                return false;
            else return layout.Descrizione.ToUpper().Contains(((string)txtFiltro.Text).ToUpper());
        }

        private void txtFiltro_KeyUp(object sender, System.Windows.Input.KeyEventArgs e)
        {
            // Setting Filter makes the view refresh, so assigning it again on every key applies
            // the current text.
            this.LListaView.Filter = LListaViewFiltroDescrizione;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            this.txtFiltro.Focus();
        }
    }
}
