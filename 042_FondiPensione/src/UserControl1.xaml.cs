using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using Controlli.Command;
using FondiPensione.Model;
using FondiPensione.VVModel;
using Libreria;
using Libreria.GestioneTabelle;

namespace FondiPensione
{
    /// <summary>
    /// Interaction logic for UCFondiPensione.xaml
    /// </summary>
    public partial class UCFondiPensione : UserControl
    {
        FondiPensioneVVM model = null;

        /// <summary>
        /// The page passes bridator view model here, so list and management controls share one instance
        /// and one navigation stack.
        /// </summary>
        public UCFondiPensione(FondiPensioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("FondiPensione");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves SelectedItem null; nothing is opened then.
            if (listView1.SelectedItem == null) return;
            model.Modifica((Model.FondiPensione)listView1.SelectedItem);
        }
    }
}
