/*
 * Code-behind for the list of Aziendestudio records held by AziendeVVM. Loading fills the list,
 * empties the current record and locks editing with swAbilitaRuolo. New and a row double-click
 * unlock editing, while the buttons call the model's NuovoRuoloStudio, AggiornaRuoloStudio and
 * CancellaRuoloStudio. Esci swaps the page back to UCAziendeDatiGenerali.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeRuoliStudio.xaml
    /// </summary>
    public partial class UCAziendeRuoliStudio : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeRuoliStudio()
        {
            InitializeComponent();
        }

        public UCAziendeRuoliStudio(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaRuoliStudio();
            model.swAbilitaRuolo = false;
            // This is a fresh empty Aziendestudio rather than null, so the bindings on the current
            // record always have an object while editing is locked.
            model.AziendaStudioCorrente = new Model.Aziendestudio();
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
        {
            // The lock is lifted before NuovoRuoloStudio runs, so the record it prepares opens as
            // editable.
            model.swAbilitaRuolo = true;
            model.NuovoRuoloStudio();
            this.cmbRuolo.Focus();
        }

        private void Aggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaRuoloStudio();
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaRuoloStudio();
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Pannello is hidden while CambiaPage replaces the content in model.ListaUC and is
            // shown again afterwards.
            model.Pannello.Visibility = Visibility.Collapsed;
            Libreria.InfoPage.CambiaPage<UCAziendeDatiGenerali>(model.ListaUC, model);
            model.Pannello.Visibility = Visibility.Visible;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click that selects no row changes nothing. Otherwise the chosen role
            // becomes current and bridator fields are unlocked.
            if (listView1.SelectedItem == null)
                return;

            // The as cast gives null if the row is not an Aziendestudio.
            model.AziendaStudioCorrente = listView1.SelectedItem as Model.Aziendestudio;
            model.swAbilitaRuolo = true;
            this.cmbRuolo.Focus();
        }
    }
}
