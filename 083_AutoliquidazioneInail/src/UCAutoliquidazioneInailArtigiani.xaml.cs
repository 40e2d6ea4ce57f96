/*
 * Edits the current artisan premium record, Inail10smArtigianiCorrente, on the shared view-model.
 * On load it fills the gross premium fields from the net ones when the gross fields are empty. A
 * double-click on a premium box moves the L147/2013 reduction amount back into the premium and
 * recomputes the surcharge as 1% of the new premium. The exit, delete and calculate buttons
 * delegate to the view-model.
 */
using AutoliquidazioneInail.VVModel;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AutoliquidazioneInail
{
    /// <summary>
    /// Interaction logic for UCAutoliquidazioneInailartigiani.xaml
    /// </summary>
    public partial class UCAutoliquidazioneInailArtigiani : UserControl
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailArtigiani()
        {
            // This constructor leaves model null, and every handler dereferences it, so the
            // control only works when it is built with the view-model.
            InitializeComponent();
        }

        /// <summary>
        /// Inizializza i controlli presenti nella page
        /// </summary>
        public UCAutoliquidazioneInailArtigiani(AutoliquidazioneInailVVM model)
        {
            InitializeComponent();
            this.model = model; ;
            DataContext = model;

        }

        /// <summary>
        /// Chiude questa pagina
        /// </summary>
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageArtigiani();
        }

        /// <summary>
        /// Cancella i dati inseriti relativi agli artigiani
        /// </summary>
        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaArtigiani();
        }

        void CalcoloPremiRegolazione(object sender, RoutedEventArgs e)
        {
            model.CalcoloPremiArtigianiRegolazione();
        }

        void CalcoloPremiRata(object sender, RoutedEventArgs e)
        {
            model.CalcoloPremiArtigianiRata();
        }

        void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The gross figure is filled only when the net premium has a value and the gross one
            // is still null or zero. Values the user has already entered are therefore never
            // overwritten on reload.
            if (model.Inail10smArtigianiCorrente.PremioRegolazione.IsNullOrZero() == false
                && model.Inail10smArtigianiCorrente.PremioRegolazioneLordo.IsNullOrZero())
            {
                model.Inail10smArtigianiCorrente.PremioRegolazioneLordo = model.Inail10smArtigianiCorrente.PremioRegolazione;

                // With swRiduzioneArtigiani true, the gross premium is the net one scaled by the
                // fixed factor and rounded to cents. For example, a net 100.00 gives 107.619… and
                // is stored as 107.62. Otherwise gross equals net.
                if (model.ArtigianoCorrente.swRiduzioneArtigiani is true)
                    model.Inail10smArtigianiCorrente.PremioRegolazioneLordo
                        = Math.Round((decimal)model.Inail10smArtigianiCorrente.PremioRegolazione * 1.0761945759793370641411967284m, 2);
            }

            if (model.Inail10smArtigianiCorrente.PremioRata.IsNullOrZero() == false
                && model.Inail10smArtigianiCorrente.PremioRataLordo.IsNullOrZero())
                model.Inail10smArtigianiCorrente.PremioRataLordo = model.Inail10smArtigianiCorrente.PremioRata;
        }

        void TextBox_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The reduction amount is merged back into the regularisation premium. It is then
            // cleared on the next line, so a second double-click adds nothing more.
            model.Inail10smArtigianiCorrente.PremioRegolazione = model.Inail10smArtigianiCorrente.PremioRegolazione.AggiungiValore(model.Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Regolazione);
            model.Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Regolazione = null;
            // The surcharge is 1% of the updated premium, rounded to two decimals. For example, a
            // premium of 1234.56 gives 12.35.
            model.Inail10smArtigianiCorrente.AddizionaleRegolazione = Math.Round((decimal)model.Inail10smArtigianiCorrente.PremioRegolazione / 100, 2);
        }
        void TextBoxRata_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.Inail10smArtigianiCorrente.PremioRata = model.Inail10smArtigianiCorrente.PremioRata.AggiungiValore(model.Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Rata);
            model.Inail10smArtigianiCorrente.ScontoRiduzioneL1472013Rata = null;
            // Does the same on the instalment fields: the reduction is merged into PremioRata,
            // then cleared, and the surcharge is set to 1% of the premium. For example, 500.00
            // gives 5.00.
            model.Inail10smArtigianiCorrente.AddizionaleRata = Math.Round((decimal)model.Inail10smArtigianiCorrente.PremioRata / 100, 2);
        }
    }
}
