/*
 * A WPF user control that hands each button click to the EsportazioneCPVVM it is given, which also
 * serves as its data context, so the view holds no export logic itself. The select-all checkbox
 * writes its checked state onto every company in the model's export data.
 */
using Controlli;
using EsportazioneCP.Model;
using EsportazioneCP.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;

namespace EsportazioneCP
{
    /// <summary>
    /// Logica di interazione per UCEsportazioneCP.xaml
    /// </summary>
    public partial class UCEsportazioneCP : UserControl
    {
        private EsportazioneCPVVM model = null;

        /// <summary>
        /// Does not call InitializeComponent and leaves model null, so only the other constructor
        /// yields a usable control.
        /// </summary>
        public UCEsportazioneCP()
        {
        }

        public UCEsportazioneCP(EsportazioneCPVVM model)
        {
            InitializeComponent();
            this.model = model;

            // Bindings in the XAML resolve against the same view model the click handlers call.
            DataContext = model;

        }

        private void chkSeleziona_Click(object sender, RoutedEventArgs e)
        {
           foreach( Aziende itm in model.DatiExport.ListaAziende)
               itm.Selezione = this.chkSeleziona.IsChecked.Value;
        }

        private void Esporta_Click(object sender, RoutedEventArgs e)
        {
            // The list view control itself is handed to the model, not just its selected items.
            model.Esporta(this.listView1);
        }
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.Chiudi();
        }
        private void Studio_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaStudio();
        }
        private void Definizioni_Click(object sender, RoutedEventArgs e)
        {
            model.ImportDefinizioni();
        }

        private void Recupera_Click(object sender, RoutedEventArgs e)
        {
            model.RecuperaSelezione();
        }
        private void AzDaCed_Click(object sender, RoutedEventArgs e)
        {
            model.AziendeDaCedolini();
        }
    }
}
