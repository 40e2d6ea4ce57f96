/*
 * Code-behind for the CONAI data panel of an item, bound to the shared ArticoliVVM. Choosing a
 * material type narrows the material list shown in cmbConai. A material already set is cleared if
 * it no longer fits the chosen type.
 */
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria.GestioneTabelle;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliConai.xaml
    /// </summary>
    public partial class UCArticoliConai : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        public UCArticoliConai()
        {
        }

        public UCArticoliConai(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            // Focus goes to the code field when the panel opens.
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        /// <summary>
        /// When ConaiTipoMateriale is set, its entry is looked up in ListaConaiTipo.
        /// ListaConaiTipoMateriale is rebuilt from ListaConaiMateriale, keeping only materials with
        /// the same Sottotipo, ordered by Codice, and rebound to cmbConai. For example, a type
        /// whose Sottotipo is "X" leaves only the "X" materials in the combo. First throws if no
        /// type matches the code. With an empty type the list is left unchanged.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (!string.IsNullOrEmpty(model.ItemCorrente.ConaiTipoMateriale))
            {
                Tabelle tipomateriale = model.ListaConaiTipo.First(x => x.Codice == model.ItemCorrente.ConaiTipoMateriale);
                model.ListaConaiTipoMateriale = new ObservableCollection<Tabelle>(model.ListaConaiMateriale.Where(x => x.Sottotipo == tipomateriale.Sottotipo).OrderBy(o => o.Codice));
                cmbConai.ItemsSource = model.ListaConaiTipoMateriale;

                if (!string.IsNullOrEmpty(model.ItemCorrente.ConaiTipo))
                {
                    // The current material is looked up in the full list, not the filtered one, so
                    // a material from another type is still found.
                    Tabelle wConai = model.ListaConaiMateriale.First(x => x.Codice == model.ItemCorrente.ConaiTipo);
                    // controllo di coerenza verifico che il materiale appartenga al tipo materiale
                    if (tipomateriale.Sottotipo != wConai.Sottotipo)
                        model.ItemCorrente.ConaiTipo = null;
                }
            }
        }
    }
}
