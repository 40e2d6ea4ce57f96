/*
 * Runs the booking view-model's edit cycle. A booking is opened by one of three entry points: as a
 * new booking from an external room or hall click, as an existing booking through Modifica, or as
 * a history view through StoricoEsterno. VediPageGestione then shows the edit page, and the cycle
 * ends through Salva, AltraCollegata, Aborto, EsciPageGestione or ChiudiPageGestione. These
 * methods share ItemCorrente, the booking being edited, and the flag swRichiamoEsterno, which
 * decides whether closing steps back one page or closes the whole Prenotazioni page. Modifica
 * locks the booking Id, and ChiudiPageGestione, AltraCollegata and EsciPageGestione in comparison
 * mode release that lock before moving off the booking. Bookings with status "EA" draw channels
 * from the "R" list; all other bookings use the "C" list without Id 0.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel.Model;
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Lock = Libreria.Lock;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Rebuilds the channel list when the status changes, and keeps the booking's channel where
        /// the rules below allow it.
        /// </summary>
        public void EventoCorrente_VerificaStato(object sender, EventArgs e)
        {
            // The channel is read before ListaCanali is replaced, so it can be checked against the
            // new list.
            int? idcanaleprec = ItemCorrente.IdCanale;

            if (ItemCorrente.Stato != "EA")
            {

                // Id 0 is filtered out of the "C" list, so a booking can never keep channel 0
                // here.
                ListaCanali = new(provider.GetCanali("C").Where(x => x.Id != 0));

                // Falls back to the hotel default when the booking had no channel or bridator channel
                // is not in the "C" list.
                if (idcanaleprec.IsNullOrZero() || ListaCanali.FirstOrDefault(x => x.Id == idcanaleprec) == null)
                    ItemCorrente.IdCanale = DatiGeneraliHotel.IdCanale;
                else
                    ItemCorrente.IdCanale = idcanaleprec;

            }
            else
            {

                // Unlike the "C" list, the "R" list is not filtered for Id 0.
                ListaCanali = provider.GetCanali("R");

                // The event default channel is applied only when the hotel defines one and the
                // booking had no channel.
                if (!DatiGeneraliHotel.IdCanaleEventi.IsNullOrZero() && idcanaleprec.IsNullOrZero())
                {

                    if (idcanaleprec.IsNullOrZero() || ListaCanali.FirstOrDefault(x => x.Id == idcanaleprec) == null)
                        ItemCorrente.IdCanale = DatiGeneraliHotel.IdCanaleEventi;
                    else
                        ItemCorrente.IdCanale = idcanaleprec;
                }
                else
                {

                    // In this branch the previous channel is kept even if it is null or missing
                    // from the "R" list.
                    ItemCorrente.IdCanale = idcanaleprec;

                }
            }
        }

        public void AggiungiEsterno(string codicerisorsa,DateTime data)
        {
            // The resource is found by Codice, and the current property structure is switched to
            // the resource's structure before Aggiungi runs.
            Prenotazioni.Model.Risorse? TroveRisorsa = ListaCamere.FirstOrDefault(x => x.Codice == codicerisorsa);

            if(TroveRisorsa != null && InfoGlobali.IdStrutturaRicettivaCorrente != TroveRisorsa.IdStrutturaRicettiva)
                InfoGlobali.IdStrutturaRicettivaCorrente = TroveRisorsa.IdStrutturaRicettiva;

            Aggiungi();
            // These values are applied after Aggiungi. swRichiamoEsterno later makes
            // ChiudiPageGestione close the whole Prenotazioni page instead of stepping back.
            CodiceRisorsaDefault = codicerisorsa;
            ItemCorrente.DataInizio = data;
            swRichiamoEsterno = true;
            RiferimentoChannel = null;
        }

        public void AggiungiEventoEsterno(int idsala, DateTime data)
        {
            // Same flow as AggiungiEsterno, but the hall is found by resource Id, and the booking
            // gets status "EA" with start and end on the same date.
            Prenotazioni.Model.Risorse? TroveRisorsa = ListaCamere.FirstOrDefault(x => x.Id == idsala);

            if (TroveRisorsa != null && InfoGlobali.IdStrutturaRicettivaCorrente != TroveRisorsa.IdStrutturaRicettiva)
                InfoGlobali.IdStrutturaRicettivaCorrente = TroveRisorsa.IdStrutturaRicettiva;

            Aggiungi();
            ItemCorrente.Stato = "EA";
            ItemCorrente.DataFine = data;
            IdSalaDefault = idsala;
            ItemCorrente.DataInizio = data;
            swRichiamoEsterno = true;
            RiferimentoChannel = null;
        }

        public void StoricoEsterno(int idprenotazione)
        {
            swRichiamoEsterno = true;
            // Finds the booking by bridator progressive number; if nothing is found, the method stops
            // before loading history.
            int progessivio = provider.GetProgressivoPrenotazione(idprenotazione);
            // The history view keeps swRichiamoEsterno set, so closing it also closes the
            // Prenotazioni page.
            ItemCorrente = GetPrenotazione(progessivio);
            if(ItemCorrente == null)
                return;
            Interventi = provider.GetStoricoInterventi(ItemCorrente.Id);
            // Builds the network path \\server\share\Data\Storico\ from the global server name and
            // share name; the folder is created if it does not exist.
            string destinazione = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\" + "Data\\" + "Storico\\";
            if (!Directory.Exists(destinazione))
                Directory.CreateDirectory(destinazione);
            // The file list is read once and then checked against every intervention.
            string[] filesfound = Directory.GetFiles(destinazione);
            foreach (var item in Interventi)
            {
                // An intervention is flagged when it has no JSON detail, no progressive number, no
                // zip named after its Id padded to ten digits, and is not a cancellation. For
                // example, Id 42 looks for 0000000042.zip.
                if (string.IsNullOrEmpty(item.FileJson) && item.Progressivo.IsNullOrZero() && filesfound.FirstOrDefault(x => x == destinazione + item.Id.ToString("0000000000") + ".zip") == null && item.Annotazioni != "PRENOTAZIONE CANCELLATA")
                    item.Annotazioni = "Manca file dettaglio intervento";
            }

            InfoPage.VediPage<UCPrenotazioniStorico>(ListaUC, this);
            // The label is set on the page now on top of ListaUC, which VediPage has just shown.
            UCPrenotazioniStorico? page = ListaUC.Peek() as UCPrenotazioniStorico;
            if(page != null)
                page.lblPrenotazione.Text = "Prenotazione : " + ItemCorrente.Descrizione + " " + ItemCorrente.DataInizio.ToString("dd/MM/yyyy") + "-" + ItemCorrente.DataFine.ToString("dd/MM/yyyy");
        }

        /// <summary>
        /// Opens a booking for editing only if neither the booking nor any of bridator room resources is
        /// locked; returns false after telling the user, true once the page is shown.
        /// </summary>
        public bool Modifica(Prenotazioni.Model.Prenotazioni item)
        {
            // The three booking tables are checked in order, and checking stops at the first one
            // that is not free.
            StatoLock l = Lock.IsLocked("Prenotazioni", item.Id);
            if (l == StatoLock.Libero)
                l = Lock.IsLocked("PrenotazioniConto", item.Id);
            if (l == StatoLock.Libero)
                l = Lock.IsLocked("PrenotazioniPS", item.Id);
            if (l == StatoLock.Libero)
            {
                // Each room resource of each detail row is checked. The first blocking state ends
                // both loops, so l holds that state.
                foreach (var rigadettaglio in item.ListaDettaglio)
                {
                    foreach (var rigacamere in rigadettaglio.ListaCamere)
                    {
                        l = Lock.IsLocked("PrenotazioniContoRisorsa", rigacamere.IdRisorsa);
                        if (l == StatoLock.StessaRigaStessoModulo || l == StatoLock.AltroModuloAperto)
                        {
                            break;
                        }
                    }
                    if (l == StatoLock.StessaRigaStessoModulo || l == StatoLock.AltroModuloAperto)
                    {
                        break;
                    }
                }
            }
            // Only these two states block editing; any other StatoLock value lets the booking
            // open.
            if (l == StatoLock.StessaRigaStessoModulo || l == StatoLock.AltroModuloAperto)
            {
                if (l == StatoLock.StessaRigaStessoModulo)
                    MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                else
                    MessageBox.Show("Prenotazione bloccata da questo terminale!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return false;
            }
            else
            {
                // This lock is released by ChiudiPageGestione, AltraCollegata or EsciPageGestione
                // in comparison mode.
                Lock.LockTable("Prenotazioni", item.Id);
                ListaCanali = new(provider.GetCanali("C").Where(x => x.Id != 0));
                ItemCorrente = item;
                // The clone keeps a snapshot of the booking as it was opened, separate from the
                // instance being edited.
                ItemAttuale = item.Clone() as Prenotazioni.Model.Prenotazioni;
                NuovoItem = false;
                swDettaglioAperto = false;
                DettaglioCorrente = null;
                RiferimentoChannel = null;


                // The channel reference is shown only when the voucher is empty or differs from
                // the channel-manager id.
                if (ItemCorrente.IdChannelManager != null && (string.IsNullOrEmpty(ItemCorrente.Voucher) || ItemCorrente.Voucher != ItemCorrente.IdChannelManager))
                    RiferimentoChannel = "rif.channel:" + ItemCorrente.IdChannelManager;

                // Limits the status choices. "CC" and "CA" can only keep their own status, and
                // "CK" may also move to "CO". Any other status hides CC, CK and CA, and shows EA
                // only when the booking is already EA.
                switch (ItemCorrente.Stato)
                {
                    case "CC":
                    case "CA":
                        ListaStato = new(ListaStatoCompleta.Where(x => x.Codice == ItemCorrente.Stato));
                        break;
                    case "CK":
                        ListaStato = new(ListaStatoCompleta.Where(x => x.Codice == ItemCorrente.Stato || x.Codice == "CO"));
                        break;
                    default:
                        ListaStato = new(ListaStatoCompleta.Where(x => x.Codice != "CC" && x.Codice != "CK" && x.Codice != "CA" && (x.Codice != "EA" || x.Codice == ItemCorrente.Stato)));
                        break;
                }
                // Replaces the "C" list loaded above, because event bookings use "R" channels.
                if (ItemCorrente.Stato == "EA")
                    ListaCanali = provider.GetCanali("R");

                // Totals for each detail row are computed before the page binds to them.
                foreach (var rigadettaglio in ItemCorrente.ListaDettaglio)
                    CalcolaTotaliTipologie(rigadettaglio);

                VediPageGestione();
                return true;
            }
        }

        public void EsciPageGestione()
        {
            // The manual-assignment page is closed first, so no page is left open over the edit
            // page.
            if (swUCPrenotazioniAssegnazioneManuale)
                ChiudiPageAssegnazioneManuale();
            if (!swConfronto)
            {
                // Outside comparison mode, leaving goes through a modal exit dialog; comparison
                // mode unlocks and leaves at once.
                WPFPrenotazioniUscita stampa = new(this);
                stampa.ShowDialog();
            }
            else
            {
                Lock.UnLockTable("Prenotazioni", ItemCorrente.Id);
                InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
                swConfronto = false;
                PrenotazioniAssegnazione = null;
                ItemCorrente = null;
                InfoPage.EsciPage(ListaUC);
            }
        }

        public void Salva()
        {
            // AltraCollegata calls Aggiorna with false instead.
            Aggiorna(true);
        }

        /// <summary>
        /// Saves the current booking and starts a linked one for the same guest, sharing bridator
        /// package number and copying bridator dates, customer, channel and status.
        /// </summary>
        public void AltraCollegata()
        {
            // A booking with no package number takes bridator own progressive number, so it and the new
            // booking share one package.
            if (string.IsNullOrEmpty(ItemCorrente.PackageNumber))
                ItemCorrente.PackageNumber = ItemCorrente.Progressivo.ToString();
            Aggiorna(false);

            // The saved booking is unlocked before ItemCorrente moves to the new one, because
            // after the switch bridator Id is no longer reachable.
            Lock.UnLockTable("Prenotazioni", ItemCorrente.Id);

            // Only header data is copied. The new booking gets a fresh progressive number from the
            // provider and starts with empty detail, deposit and activity lists.
            Prenotazioni.Model.Prenotazioni Appo = ItemCorrente;
            ItemCorrente = new Prenotazioni.Model.Prenotazioni();
            ItemCorrente.DataInizio = Appo.DataInizio;
            ItemCorrente.DataFine = Appo.DataFine;
            ItemCorrente.Durata = Appo.Durata;
            ItemCorrente.IdClifor = Appo.IdClifor;
            ItemCorrente.AnagraficaClifor = Appo.AnagraficaClifor;
            ItemCorrente.Clifor = Appo.Clifor;
            ItemCorrente.IdCtrHotel = Appo.IdCtrHotel;
            ItemCorrente.IdCanale = Appo.IdCanale;
            ItemCorrente.IdMercato = Appo.IdMercato;
            ItemCorrente.IdStrutturaRicettiva = Appo.IdStrutturaRicettiva;
            ItemCorrente.Progressivo = provider.AssegnaProgressivo();
            ItemCorrente.DataPrenotazione = Appo.DataPrenotazione;
            ItemCorrente.PackageNumber = Appo.PackageNumber;
            ItemCorrente.Stato = Appo.Stato;
            ItemCorrente.DescrizioneCanale = Appo.DescrizioneCanale;
            ItemCorrente.DescrizioneMercato = Appo.DescrizioneMercato;
            ItemCorrente.DescrizioneStato = Appo.DescrizioneStato;
            ItemCorrente.Colore = Appo.Colore;
            ItemCorrente.IdTipoCambio = Appo.IdTipoCambio;
            ItemCorrente.IdCancellationPolicy = Appo.IdCancellationPolicy;

            swDettaglioAperto = false;
            ItemAttuale = null;
            ItemStorico = null;
            // Marked as new, the opposite of what Modifica sets for a loaded booking.
            NuovoItem = true;
            ItemCorrente.ListaDettaglio = new();
            ItemCorrente.ListaAcconti = new();
            ItemCorrente.ListaAttivita = new();

            RichiamoDettaglio();
        }

        public void Aborto()
        {
            // A booking never saved (Id 0) gives back bridator progressive number so the numbering has
            // no gap.
            if (ItemCorrente != null && ItemCorrente.Id == 0)
                Varie.ScalaNumerazione("PRENOT", 0, 0, 0, 0, "", ItemCorrente.Progressivo);
            ChiudiPageGestione();
        }

        public void ChiudiPageGestione()
        {
            // Unlocks before ItemCorrente is cleared, because the lock is keyed by bridator Id.
            if (ItemCorrente != null)
                Lock.UnLockTable("Prenotazioni", ItemCorrente.Id);
            // The closed booking stays reachable in UltimaPrenotazione after ItemCorrente is
            // cleared.
            UltimaPrenotazione = ItemCorrente;
            ItemCorrente = null;
            // Paired with the false call in VediPageGestione.
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
            // Resets the channel list to "C", so an "R" list left by an event booking does not
            // carry over.
            ListaCanali = new(provider.GetCanali("C").Where(x => x.Id != 0));
            if (swRichiamoEsterno)
            {
                // When opened from outside, the last UCPrenotazioni page is disposed, the main
                // window pages are refreshed, and the whole Prenotazioni page is closed instead of
                // stepping back.
                if(ListaUC.Count() > 0)
                {
                    if (ListaUC.LastOrDefault() is UCPrenotazioni UltimaPage)
                        UltimaPage.Dispose();
                }
                
                Main.MainWindow.RefreshPages();
                InfoGlobali.ChiudiPagina("Prenotazioni");
            }
            else
                InfoPage.EsciPage(ListaUC);
        }

        public void ChiudiPageAssegnazione()
        {
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
            UserControl? UltimaPage = ListaUC.FirstOrDefault();

            // Obsolete price lists are hidden, except the one the current booking already uses
            // through IdCtrHotel.
            ListaListini = new(ListaListiniCompleta.Where(x => x.swObsoleto != true || x.Id == ItemCorrente.IdCtrHotel));

            // If the edit page is already the first page in ListaUC, it is swapped in place
            // instead of being added a second time.
            if (UltimaPage != null && UltimaPage is UCPrenotazioniGestione)
                InfoPage.CambiaPage<UCPrenotazioniGestione>(ListaUC, this);
            else
                InfoPage.VediPage<UCPrenotazioniGestione>(ListaUC, this);
            // The panel is built before the detail is loaded into it.
            CreaPannelloGestione();
            RichiamoDettaglio();
            swPrecontoTaxSog = false;
        }

        public void RivediPageGestione()
        {
            // Reloads the detail without navigating again.
            RichiamoDettaglio();
        }
    }
}
