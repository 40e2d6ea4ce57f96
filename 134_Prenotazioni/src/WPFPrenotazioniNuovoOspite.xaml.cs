/*
 * Adds guests to one room of the current booking (model.ItemCorrente) from a date given in
 * model.RisorsaCambio. OK checks the room code, the date and the guest count. It then searches the
 * booking's details for that room occupying the date. The guests either raise that room's count,
 * or go into a new detail that arrives on the date and ends when the booking ends. Either way the
 * change goes through the model's ModificaDettaglio, RichiamoDettaglioCamere and ModificaCamera,
 * in that order.
 */
using Libreria;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Threading;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniNuovoOspite.xaml
    /// </summary>
    public partial class WPFPrenotazioniNuovoOspite : Window
    {
        private PrenotazioniVVM model;
        #region ObservableCollection
        ObservableCollection<Prenotazionirisorse> listacamere = new ObservableCollection<Prenotazionirisorse>();
        #endregion
        #region Construtors
        public WPFPrenotazioniNuovoOspite(PrenotazioniVVM model)
        {
            // Inizializza i componenti
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #endregion
        #region EventHandlers
        /// <summary>
        /// Adds guests to a room on the given date. If that room already starts on that day within
        /// a stay, bridator guest count is raised. Otherwise, after confirmation, a new arrival detail
        /// is created that runs until the booking's end date.
        /// </summary>
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // The room is looked up by code only among rooms of the booking's own structure. An
            // unknown code closes nothing and shows no message.
            Risorse risorsa = this.model.ListaCamere.Where(z => z.IdStrutturaRicettiva == this.model.ItemCorrente.IdStrutturaRicettiva).FirstOrDefault(x => x.Codice == this.model.RisorsaCambio.CodiceRisorsa);
            if (risorsa == null)
                return;
            // Dates before the hotel's working date are refused, so guests can't be added in the
            // past.
            if (this.model.RisorsaCambio.DataInizio < this.model.DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Data inserimento non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Zero guests returns silently and leaves the window open.
            if (this.model.RisorsaCambio.NumeroOspiti == 0)//per la validità
                return;
            risorsa = this.model.ListaCamere.Where(z => z.IdStrutturaRicettiva == this.model.ItemCorrente.IdStrutturaRicettiva).FirstOrDefault(x => x.Codice == this.model.RisorsaCambio.CodiceRisorsa);
            Prenotazionirisorse risorsaesistente = null;
            Prenotazionidettaglio dettaglio = null;
            foreach (Prenotazionidettaglio item in this.model.ItemCorrente.ListaDettaglio)
            {
                // Room entries already flagged as a new arrival are skipped, so a room added by an
                // earlier run of this dialog is never matched again; a null flag counts as not
                // flagged.
                foreach (Prenotazionirisorse trovata in item.ListaCamere.Where(x=>x.IdRisorsa == risorsa.Id && (x.swNuovoArrivo==null||x.swNuovoArrivo==false)))
                {
                    DateTime InizioRisorsa = item.DataArrivo;
                    // Without dates on the room, bridator occupancy runs from arrival to the night
                    // before departure. For arrival 10 and departure 13, nights 10 to 12 match.
                    DateTime FineRisorsa = item.DataPartenza.AddDays(-1);
                    if (trovata.DataInizio.HasValue)
                        InizioRisorsa = trovata.DataInizio.Value;
                    if (trovata.DataFine.HasValue)
                        FineRisorsa = trovata.DataFine.Value;
                    // Both ends are inclusive. A room dated 11 to 14 matches dates 11 through 14
                    // but not 15.
                    if (InizioRisorsa <= this.model.RisorsaCambio.DataInizio && FineRisorsa >= this.model.RisorsaCambio.DataInizio)
                    {
                        risorsaesistente = trovata;
                        dettaglio = item;
                        // The first match wins. This break leaves the room loop and the one below
                        // leaves the detail loop.
                        break;
                    }
                }
                if (risorsaesistente != null)
                {
                    break;
                }
            }
            // Guests are added to the existing room only when one was found, its detail arrives on
            // the requested date and, if the room has its own start date, that date matches too.
            // Every other case asks to create a new arriving detail.
            if (risorsaesistente == null || (risorsaesistente.DataInizio.HasValue && risorsaesistente.DataInizio != this.model.RisorsaCambio.DataInizio) || (!risorsaesistente.DataInizio.HasValue && dettaglio.DataArrivo != this.model.RisorsaCambio.DataInizio) || dettaglio.DataArrivo != this.model.RisorsaCambio.DataInizio)
            {
                // Yes is the default answer. No returns with nothing changed.
                if (MessageBox.Show("Confermi la creazione di un nuovo dettaglio in arrivo il " + this.model.RisorsaCambio.DataInizio.Value.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                dettaglio = new Prenotazionidettaglio();
                dettaglio.DataArrivo = this.model.RisorsaCambio.DataInizio.Value;
                dettaglio.DataPartenza = this.model.ItemCorrente.DataFine;
                // Arriving on the 5th gives "Arrivo 05".
                dettaglio.Descrizione = "Arrivo " + dettaglio.DataArrivo.Day.ToString("00");
                // Whole days from arrival to the booking end, e.g. 12 to 15 gives 3.
                dettaglio.Durata = dettaglio.DataPartenza.Subtract(dettaglio.DataArrivo).Days;
                dettaglio.ListaTipologie = new ObservableCollection<Prenotazionitipologie>();
                dettaglio.ListaComponenti = new ObservableCollection<Prenotazionicomponenti>();
                dettaglio.ListaCamere = new ObservableCollection<Prenotazionirisorse>();
                dettaglio.ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
                dettaglio.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>();
                dettaglio.ListaSconti = new ObservableCollection<Prenotazionisconti>();
                dettaglio.ListaPasti = new ObservableCollection<Prenotazionipasti>();
                dettaglio.ListaConti = new ObservableCollection<Prenotazioniconti>();


                Prenotazionirisorse cameraarrivo = null; 
                if (risorsaesistente != null)
                {
                    // The copy keeps the found room's data. Its Id becomes 0 so it doesn't carry
                    // the original record's Id, and the flag makes the search above skip it later.
                    cameraarrivo = risorsaesistente.Clone() as Prenotazionirisorse;
                    cameraarrivo.Id = 0;
                    if (risorsaesistente.DataFine != null)
                    cameraarrivo.DataFine = risorsaesistente.DataFine;
                    cameraarrivo.swNuovoArrivo = true;
                }
                else
                {
                    cameraarrivo = new Prenotazionirisorse();
                    cameraarrivo.IdRisorsa = risorsa.Id;
                    cameraarrivo.CodiceRisorsa = risorsa.Codice;
                    Prenotazionidettaglio detttemp = this.model.DettaglioCorrente;
                    // ControlloRisorsa runs with the new detail as the current one, and the
                    // earlier detail is restored whether the check passes or fails. A failed check
                    // returns before the detail is added to the booking.
                    this.model.DettaglioCorrente = dettaglio;//valorizzo per il controllo sugli arrivi
                    if (!this.model.ControlloRisorsa(cameraarrivo.IdRisorsa, cameraarrivo.DataInizio, cameraarrivo.DataFine, true, cameraarrivo.CodiceHash, cameraarrivo.swNuovoArrivo))
                    {
                        this.model.DettaglioCorrente = detttemp;
                        return;
                    }
                    this.model.DettaglioCorrente = detttemp;
                }
                // The copy gets only the guests being added, not the original room's count.
                cameraarrivo.NumeroOspiti = this.model.RisorsaCambio.NumeroOspiti;

                //crea un dettaglio in arrivo
                this.model.ItemCorrente.ListaDettaglio.Add(dettaglio);
                this.model.ModificaDettaglio(dettaglio);
                this.model.RichiamoDettaglioCamere();
                //aggiungo la camera in arrivo
                this.model.ModificaCamera(cameraarrivo);
                // What gets added is whatever RisorsaCorrente holds after ModificaCamera, added to
                // the current detail after RichiamoDettaglioCamere has run.
                this.model.DettaglioCorrente.ListaCamere.Add(this.model.RisorsaCorrente);
                MessageBox.Show("Ricordarsi di impostare gli addebiti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);

            }
            else
            {
                // For example 2 guests already in the room plus 1 added gives 3.
                risorsaesistente.NumeroOspiti += this.model.RisorsaCambio.NumeroOspiti;
                this.model.ModificaDettaglio(dettaglio);
                this.model.RichiamoDettaglioCamere();
                this.model.ModificaCamera(risorsaesistente);
            }
            this.DialogResult = true;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtCamera.Focus();
        }
    #endregion
    }
}
