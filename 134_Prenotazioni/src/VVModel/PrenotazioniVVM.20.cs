/*
 * Builds, checks and saves a quick booking made from a single room and arrival date, and also
 * handles moving between booking details, toggling the not-registered flag and editing the booking
 * notice. PrenotazioneRapida fills ItemCorrente, DettaglioCorrente, RisorsaCorrente and
 * AddebitoCorrente with one detail, one room and one charge, then shows the quick-booking page.
 * ConfermaPrenotazioneRapida reads those same four objects, so it has to run after
 * PrenotazioneRapida. It validates the input, completes the charge, saves through provider, then
 * reloads the booking and refreshes the planning.
 */
using Libreria;
using LibreriaHotel;
using LibreriaHotel.Model;
using Microsoft.Win32;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using WW = System.Windows;
using LibreriaStampe;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        public void PrenotazioneRapida(int idrisorsa, DateTime dataarrivo)
        {
            swRichiamoEsterno = true;

            var risorsa = ListaCamere.First(x => x.Id == idrisorsa);
            // When the room belongs to another property, the current property is switched first,
            // so the IdStrutturaRicettiva copied onto the booking below matches the room.
            if (risorsa?.IdStrutturaRicettiva != InfoGlobali.IdStrutturaRicettivaCorrente)
                InfoGlobali.IdStrutturaRicettivaCorrente = risorsa.IdStrutturaRicettiva;


            ItemCorrente = new Model.Prenotazioni();
            ItemAttuale = null;
            ItemStorico = null;
            NuovoItem = true;
            // The progressive number is taken from provider as soon as the booking is created, not
            // when it is saved.
            ItemCorrente.Progressivo = provider.AssegnaProgressivo();
            ItemCorrente.DataPrenotazione = DateTime.Today;
            ItemCorrente.Camera = risorsa.Codice;
            ItemCorrente.DataInizio = dataarrivo;
            ItemCorrente.Stato = "CO";
            // Each collection is created empty so the page and the save step find lists rather
            // than nulls.
            ItemCorrente.ListaDettaglio = new ObservableCollection<Model.Prenotazionidettaglio>();
            ItemCorrente.ListaAcconti = new ObservableCollection<Model.Prenotazioniacconti>();
            ItemCorrente.IdCanale = DatiGeneraliHotel.IdCanale;
            ItemCorrente.IdStrutturaRicettiva = InfoGlobali.IdStrutturaRicettivaCorrente;
            ItemCorrente.ListaAttivita = new ObservableCollection<Model.Prenotazioniattivita>();

            DettaglioCorrente = new Model.Prenotazionidettaglio();
            DettaglioCorrente.Descrizione = ListaTipologieCamere.First(x => x.Id == risorsa.IdTipologieRisorse).Descrizione;
            DettaglioCorrente.ListaTipologie = new ObservableCollection<Model.Prenotazionitipologie>();
            DettaglioCorrente.ListaComponenti = new ObservableCollection<Model.Prenotazionicomponenti>();
            DettaglioCorrente.ListaCamere = new ObservableCollection<Model.Prenotazionirisorse>();
            DettaglioCorrente.ListaRisorse = new ObservableCollection<Model.Prenotazionirisorse>();
            DettaglioCorrente.ListaAddebiti = new ObservableCollection<Model.Prenotazioniaddebiti>();
            DettaglioCorrente.ListaSconti = new ObservableCollection<Model.Prenotazionisconti>();
            DettaglioCorrente.ListaPasti = new ObservableCollection<Model.Prenotazionipasti>();
            DettaglioCorrente.ListaConti = new ObservableCollection<Model.Prenotazioniconti>();

            // DettaglioCorrente stays the same object that sits in ListaDettaglio, so later edits
            // to it are part of the saved booking.
            ItemCorrente.ListaDettaglio.Add(DettaglioCorrente);

            RisorsaCorrente = new Model.Prenotazionirisorse();
            RisorsaCorrente.IdRisorsa = risorsa.Id;
            RisorsaCorrente.CodiceRisorsa = risorsa.Codice;
            DettaglioCorrente.ListaCamere.Add(RisorsaCorrente);

            AddebitoCorrente = new Model.Prenotazioniaddebiti();
            // A default arrangement is preselected only when IdArrangiamentoDefault has a nonzero
            // value; otherwise Servizio is left for the user to choose.
            if (!DatiGeneraliHotel.IdArrangiamentoDefault.IsNullOrZero())
                AddebitoCorrente.Servizio = ListaServizi.First(x => x.Id == DatiGeneraliHotel.IdArrangiamentoDefault.Value);
            DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
           
            Libreria.InfoPage.VediPage<UCPrenotazioniRapida>(
                    ListaUC,
                    this);
        }

        internal bool ConfermaPrenotazioneRapida()
        {
            // Arrival dates before the working date are rejected.
            if (ItemCorrente.DataInizio < DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Data arrivo non corretta!",
                    InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return false;
            }

            // Departure equal to arrival passes, giving a Durata of 0.
            if (ItemCorrente.DataFine < ItemCorrente.DataInizio)
            {
                MessageBox.Show("Data partenza non corretta!",
                    InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return false;
            }

            // A null or zero guest count on the room is rejected.
            if (RisorsaCorrente.NumeroOspiti.IsNullOrZero())
            {
                MessageBox.Show("Numero ospiti non corretto!",
                    InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return false;
            }

            // An empty description falls back to the client's name field when a client is set.
            if (String.IsNullOrEmpty(ItemCorrente.Descrizione) && ItemCorrente.AnagraficaCliente != null)
                ItemCorrente.Descrizione = ItemCorrente.AnagraficaCliente.RagionprineVane;

            if (String.IsNullOrEmpty(ItemCorrente.Descrizione))
            {
                MessageBox.Show("Impostare una descrizione!",
                    InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return false;
            }


            // Whole days between the two dates, e.g. arrival on the 10th and departure on the 13th
            // gives 3.
            ItemCorrente.Durata = (ItemCorrente.DataFine - ItemCorrente.DataInizio).Days;

            DettaglioCorrente.DataArrivo = ItemCorrente.DataInizio;
            DettaglioCorrente.DataPartenza = ItemCorrente.DataFine;
            DettaglioCorrente.Durata = ItemCorrente.Durata;
            // The availability check receives the room row's own dates and hash; a false result
            // stops the save with nothing written.
            if (!ControlloRisorsa(RisorsaCorrente.IdRisorsa, RisorsaCorrente.DataInizio, RisorsaCorrente.DataFine, true, RisorsaCorrente.CodiceHash, RisorsaCorrente.swNuovoArrivo))
                return false;

            AddebitoCorrente.IdServizio = AddebitoCorrente.Servizio.Id;
            AddebitoCorrente.Periodicita = AddebitoCorrente.Servizio.htlPeriodicita;
            // A null flag counts as not per person, so the charge type becomes "C".
            if (AddebitoCorrente.Servizio.htlswAddebitoPersona == true)
                AddebitoCorrente.TipoAddebito = "P";
            else
                AddebitoCorrente.TipoAddebito = "C";
            AddebitoCorrente.DataInizio = ItemCorrente.DataInizio;
            AddebitoCorrente.Addebito = "C";
            AddebitoCorrente.Quantita = 1;
            // The department is the first whose TipoProduzione is 1; First throws if there is
            // none.
            AddebitoCorrente.IdReparto = ListaRepartiCompleta.First(x => x.TipoProduzione == 1).Id;

            var esito = provider.Aggiorna(ItemCorrente, true);
            // The history update runs whether or not the save succeeded.
            AggiornaStorico();
            if (esito)
            {
                // The booking is reloaded by id so ItemCorrente holds the stored state. The
                // planning is then refreshed using the first room row of the first detail.
                ItemCorrente = provider.GetPrenotazioneById(ItemCorrente.Id);

                Main.MainWindow.AggiornaPlanning(ItemCorrente.ListaDettaglio[0].ListaCamere[0].Id);
            }
            return esito;
        }

        /// <summary>
        /// verso is an offset from the current detail, e.g. -1 for previous or +1 for next; the
        /// caller must keep the target index inside the list.
        /// </summary>
        internal void CambiaDettaglio(int verso)
        {
            if (swUCPrenotazioniAssegnazioneManuale)
                ChiudiPageAssegnazioneManuale();

            // Edits to the current detail have to be accepted before moving; a false result keeps
            // the user on it.
            if (!AggiornaDettaglio())
                return;

            var dett = ItemCorrente.ListaDettaglio.FirstOrDefault(x =>x.CodiceHash == DettaglioCorrente.CodiceHash);

            if (dett != null)
            {
                var i = ItemCorrente.ListaDettaglio.IndexOf(dett);
                ModificaDettaglio(ItemCorrente.ListaDettaglio[i + verso]);
            }
            else
            {
                // A current detail not yet in the list, matched by CodiceHash, leads to the last
                // detail.
                ModificaDettaglio(ItemCorrente.ListaDettaglio.Last());
            }
        }

        internal void CambiaNR()
        {
            // provider decides whether the flag may change at all for this booking.
            if (!provider.CheckNR(ItemCorrente.Id))
                return;

            if (ItemCorrente.swNR != true)
            {
                var swok = true;
                // Setting the flag needs every present component to have a linked record with a
                // nonzero id. Clearing it has no such check.
                foreach (var det in ItemCorrente.ListaDettaglio)
                {
                    foreach (var comp in det.ListaComponenti)
                    {
                        if (comp.swPresente == true && (comp.Anagrafica == null || comp.IdAnagrafica == 0))
                            swok = false;
                    }
                }
                if (!swok)
                {
                    MessageBox.Show("Registrare prima le generalità!");
                    return;
                }
                ItemCorrente.swNR = true;
                // txtNonRegistrato shows "*" while the flag is set and is empty otherwise.
                txtNonRegistrato = "*";
            }
            else
            {
                ItemCorrente.swNR = false;
                txtNonRegistrato = "";
            }
        }

        internal void ImpostaAvviso()
        {
            var win = new InputBox("Imposta il testo", TipoTexbox.memo, 70);
            win.Valore = ItemCorrente.Avviso;
            win.ShowDialog();

            // Only an explicit cancel keeps the old notice; otherwise the entered text replaces
            // it.
            if (win.DialogResult == false)
                return;
            ItemCorrente.Avviso = win.ValoreStringa;
        }
    }
}
