/*
 * Forwards this view's events to the shared FatturazioneElettronicaVVM, which it binds as
 * DataContext: a new search-combo selection calls LeggiDatiAnagraficiAzienda, the send button
 * calls InviaDatiAnagrafici, and exit closes the "FatturazioneElettronica" page.
 */
using FatturazioneElettronica.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Logica di interazione per UCFatturazioneElettronicaDatiAnagrafici.xaml
    /// </summary>
    public partial class UCFatturazioneElettronicaDatiAnagrafici : UserControl
    {
        FatturazioneElettronicaVVM model = null;

        public UCFatturazioneElettronicaDatiAnagrafici()
        {

        }

        public UCFatturazioneElettronicaDatiAnagrafici(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Registering itself as UCDA lets the model reach this view, and the model passed in
            // must not be null because it is dereferenced here.
            model.UCDA = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("FatturazioneElettronica");
        }

        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            model.InviaDatiAnagrafici();
        }

        private void ComboRicerca_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            model.LeggiDatiAnagraficiAzienda();
        }
    }
}
