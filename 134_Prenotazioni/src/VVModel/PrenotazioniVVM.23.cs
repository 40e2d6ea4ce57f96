/*
 * Carries out the edit actions of the reservation view model: moving a stay's dates, warning about
 * reused vouchers, printing free rooms, merging a second reservation into the current one,
 * generating voucher numbers, and opening the notes, attachments and e-mail dialogs. The methods
 * share the view model's cursors: ItemCorrente (the open reservation), DettaglioCorrente,
 * RisorsaCorrente, RisorsaCambio and AddebitoCorrente. Several methods reassign these cursors
 * while they loop, so their values change as a side effect. Data access goes through provider, and
 * each action shows a modal dialog before it changes anything. CambioDateDettaglio first checks
 * every affected room without changing any data, then rewrites the dates, and last reprices the
 * charges.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using Controlli;
using Prenotazioni.DataAccess;
using Libreria;
using Prenotazioni.Model;
using System.Windows;
using GestioneAnagrafica;
using Documenti = GestioneAnagrafica.WPFGestioneDocumenti.Documenti;
using LibreriaHotel.Model;
using LibreriaHotel;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Works in three passes over ItemCorrente.ListaDettaglio. The first pass checks rooms, the
        /// second moves the dates and the third reprices charges. When swTutti is false, only the
        /// detail whose CodiceHash matches DettaglioCorrente is touched, so each pass reassigns
        /// DettaglioCorrente to that same detail.
        /// </summary>
        internal void CambioDateDettaglio()
        {
            
            //controllo presenza ospiti
            if (DettaglioCorrente.ListaComponenti.FirstOrDefault(x => x.swPresente == false) != null)
            {
                // A presence flag of false on any guest of the detail stops the change before the
                // dialog opens. Only true or null flags get past this point.
                MessageBox.Show("Presenza di ospiti partiti! Impossibile modificare la permanenza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The dialog opens with the detail's current dates. When a guest has a non-null flag,
            // which here can only be true, the arrival field is disabled.
            WPFPrenotazioniCambioDate ui = new WPFPrenotazioniCambioDate(DettaglioCorrente.DataArrivo, DettaglioCorrente.DataPartenza);
            //controllo presenza ospiti
            if(DettaglioCorrente.ListaComponenti.FirstOrDefault(x => x.swPresente != null) != null) ui.txtDataArrivo.IsEnabled = false;
            ui.DataLavoro = this.DatiGeneraliHotel.DataLavoro;
            ui.ShowDialog();
            // DialogResult is nullable, so only an explicit confirmation continues. A closed or
            // cancelled dialog leaves every date as it was.
            if (ui.DialogResult != true) return;
           
            DateTime nuovaarrivo = Convert.ToDateTime(ui.DataArrivo);
            DateTime nuovapartenza = Convert.ToDateTime(ui.DataPartenza);
            int nuovadurata = Convert.ToInt32(ui.Durata);

            //controllo camere
            bool controllo = true;
            // This validation pass changes no dates. It stops at the first conflict and sets
            // controllo to false, and that decides the room-change branch below.
            foreach (Prenotazionidettaglio itemdett in this.ItemCorrente.ListaDettaglio)
            {
                // swTutti from the dialog widens the change to every detail of the reservation.
                // Otherwise only the detail being edited is checked.
                if (ui.swTutti == true || itemdett.CodiceHash == DettaglioCorrente.CodiceHash)
                {
                    // A detail with guests already checked in cannot move bridator arrival. Only the
                    // departure may change for it.
                    if(itemdett.ListaComponenti.FirstOrDefault(z => z.swPresente == true) != null && itemdett.DataArrivo != nuovaarrivo)
                    {
                        MessageBox.Show("Dettaglio " + itemdett.Descrizione + " " + itemdett.DataArrivo.ToShortDateString() + " " + itemdett.DataPartenza.ToShortDateString() + " non compatibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        controllo = false;
                        break;
                    }

                    // DettaglioCorrente follows the detail under check. After a break it still
                    // points at the detail that failed.
                    DettaglioCorrente = itemdett;
                    foreach (Prenotazionirisorse itemrisdett in itemdett.ListaCamere)
                    {
                        DateTime dataini = nuovaarrivo;
                        // Rooms are checked by nights. A departure on the 10th means the last
                        // night checked is the 9th.
                        DateTime datafine = nuovapartenza.AddDays(-1);
                        // Only a room row that starts after the original arrival and after the new
                        // arrival keeps bridator own start; all other rows are checked from the new
                        // arrival.
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(itemrisdett.DataInizio) == false && itemrisdett.DataInizio != itemdett.DataArrivo && itemrisdett.DataInizio > nuovaarrivo) dataini = (DateTime)itemrisdett.DataInizio;
                        // A room row that already ends before the new departure keeps bridator own end.
                        // Otherwise the check runs to the night before departure, e.g. new
                        // departure 10th gives a last night of the 9th.
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(itemrisdett.DataFine) == false && itemrisdett.DataFine < nuovapartenza) datafine = (DateTime)itemrisdett.DataFine;
                        // A false result from ControlloRisorsa for any single room row is enough
                        // to reject the whole date change.
                        if (ControlloRisorsa(itemrisdett.IdRisorsa, dataini, datafine, true, itemrisdett.CodiceHash, itemrisdett.swNuovoArrivo) == false)
                        {
                            controllo = false;
                            break;
                        }
                    }
                    if (controllo == false)
                    {
                        break;
                    }
                }
            }
            // When a room conflicts, the only way forward is a room change for a single detail.
            // Every other conflict leaves all dates unchanged.
            if (controllo == false)
            {
                //controllo presenza di una sola riga con quella data di arrivo (cambio camera)
                if (ui.swTutti == false && DettaglioCorrente.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == DettaglioCorrente.DataArrivo).Count() == 1 && ui.DataPartenza > DettaglioCorrente.DataPartenza)
                {
                    // Offered only when swTutti is false, exactly one room row starts at arrival
                    // or has no start, and the new departure is later than the old one. The stay
                    // can only be extended, not shortened, this way.
                    if (MessageBox.Show("Vuoi impostare un cambio camera?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                    RisorsaCambio = new Prenotazionirisorse();
                    // The new room covers the added nights only. The old departure is bridator first
                    // night and the night before the new departure is bridator last.
                    RisorsaCambio.DataInizio = DettaglioCorrente.DataPartenza;
                    // For example, an old departure on the 10th and a new one on the 13th give a
                    // new room for the nights of the 10th to the 12th.
                    RisorsaCambio.DataFine = ui.DataPartenza.AddDays(-1);
                    // The dialog gets this view model and writes the chosen room into
                    // RisorsaCambio.
                    WPFPrenotazioniCambioCamera winpuls = new WPFPrenotazioniCambioCamera(this);
                    winpuls.ShowDialog();
                    // An IdRisorsa of 0 after the dialog closes means no room was picked. The
                    // method then ends with no date changed.
                    if (RisorsaCambio.IdRisorsa == 0) return;
                    //imposto il cambio mettendo una fine alla riga attuale e aggiungendo una nuova riga
                    RisorsaCorrente = DettaglioCorrente.ListaCamere.Where(x => x.DataFine == null || x.DataFine == DettaglioCorrente.DataPartenza.AddDays(-1)).FirstOrDefault();
                    // Closes the old row the night before the new room starts. A start on the 10th
                    // ends the old row on the 9th, so the two rows never overlap.
                    RisorsaCorrente.DataFine = RisorsaCambio.DataInizio.Value.AddDays(-1);
                    // The new row copies the guest counts, notes and preparation from the old row.
                    // Its DataFine stays null, so it runs open-ended to the departure.
                    Prenotazionirisorse nuovaCamera = new Prenotazionirisorse();
                    nuovaCamera.IdRisorsa = RisorsaCambio.IdRisorsa;
                    nuovaCamera.CodiceRisorsa = RisorsaCambio.CodiceRisorsa;
                    nuovaCamera.DataInizio = RisorsaCambio.DataInizio;
                    nuovaCamera.DataFine = null;
                    nuovaCamera.NumeroOspiti = RisorsaCorrente.NumeroOspiti;
                    nuovaCamera.DataNoteRistorante = RisorsaCorrente.DataNoteRistorante;
                    nuovaCamera.NoteGovernante = RisorsaCorrente.NoteGovernante;
                    nuovaCamera.NoteRistorante = RisorsaCorrente.NoteRistorante;
                    nuovaCamera.NumeroAdulti = RisorsaCorrente.NumeroAdulti;
                    nuovaCamera.NumeroInfanti = RisorsaCorrente.NumeroInfanti;
                    nuovaCamera.NumeroBambini = RisorsaCorrente.NumeroBambini;
                    nuovaCamera.NumeroRagazzi = RisorsaCorrente.NumeroRagazzi;
                    nuovaCamera.Preparazione = RisorsaCorrente.Preparazione;
                    DettaglioCorrente.ListaCamere.Add(nuovaCamera);
                    // Gives each guest a component-resource row that points at the new room, so
                    // every guest is assigned to it as well.
                    foreach (Prenotazionicomponenti item in DettaglioCorrente.ListaComponenti)
                    {
                        Prenotazionicomponentirisorse nuovariga = new Prenotazionicomponentirisorse();
                        nuovariga.Risorsa = nuovaCamera;
                        item.ListaCambi.Add(nuovariga);
                    }
                    // After a successful room change, execution falls through to the date update
                    // below even though controllo is false.
                    RisorsaCorrente = null;
                }
                else
                {
                    return;
                }
            }

            //aggiorno le righe di check in
            bool swCheckin = false;
            bool swAddebiti = false;
            // These MaxValue and MinValue sentinels collect the earliest arrival and latest
            // departure over all details, including ones outside the change. From them come the
            // reservation's overall dates.
            DateTime dataincr = DateTime.MaxValue;
            DateTime datafincr = DateTime.MinValue;
            foreach (Prenotazionidettaglio itemdett in ItemCorrente.ListaDettaglio)
            {
                if (ui.swTutti == true || itemdett.CodiceHash == DettaglioCorrente.CodiceHash)
                {
                    DettaglioCorrente = itemdett;

                    foreach (Prenotazionirisorse itemrisdett in itemdett.ListaCamere)
                    {
                        // Only rows whose start equals the old arrival move to the new arrival.
                        // For example, with an arrival moving from the 5th to the 3rd, a room row
                        // starting on the 5th becomes the 3rd, while a room-change row starting on
                        // the 8th keeps its date.
                        if (itemrisdett.DataInizio == itemdett.DataArrivo) itemrisdett.DataInizio = nuovaarrivo;
                    }
                    foreach (Prenotazioniaddebiti additem in itemdett.ListaAddebiti) if (additem.DataInizio == itemdett.DataArrivo) additem.DataInizio = nuovaarrivo;
                    foreach (Prenotazionisconti scontoitem in itemdett.ListaSconti) if (scontoitem.DataInizio == itemdett.DataArrivo) scontoitem.DataInizio = nuovaarrivo;
                    // Check-in rows follow both ends of the stay, but only where they matched the
                    // old arrival or the old departure.
                    foreach (Prenotazionirisorse check in itemdett.ListaRisorse)
                    {
                        if (check.DataInizio == itemdett.DataArrivo) check.DataInizio = nuovaarrivo;
                        if (check.DataFine == itemdett.DataPartenza) check.DataFine = nuovapartenza;
                    }

                    // The arrival moves only when it is not before the working date or the
                    // reservation state is one of the four listed codes. Otherwise only the
                    // departure changes.
                    if (itemdett.DataArrivo >= DatiGeneraliHotel.DataLavoro || ItemCorrente.Stato == "CO" || ItemCorrente.Stato == "AC" || ItemCorrente.Stato == "OP" || ItemCorrente.Stato == "EA") 
                        itemdett.DataArrivo = nuovaarrivo;

                    itemdett.DataPartenza = nuovapartenza;
                    // Durata counts nights. An arrival on the 3rd and a departure on the 10th give
                    // 7.
                    itemdett.Durata = itemdett.DataPartenza.Subtract(itemdett.DataArrivo).Days;

                    // DettaglioCorrente equals itemdett here. A charge that starts on or after the
                    // new departure sets swAddebiti, which leads to the cleanup offer further
                    // down.
                    if(itemdett.ListaAddebiti.FirstOrDefault(x => x.DataInizio >= DettaglioCorrente.DataPartenza) != null) swAddebiti = true;
                }
                foreach (Prenotazionicomponenti itemcomp in itemdett.ListaComponenti)
                {
                    // A checked-in guest in any detail, even one not selected, turns on the
                    // repricing pass.
                    if (itemcomp.swPresente == true) swCheckin = true;
                }
                if (itemdett.DataArrivo < dataincr) dataincr = itemdett.DataArrivo;
                if (itemdett.DataPartenza > datafincr) datafincr = itemdett.DataPartenza;
            }
            // The new dates are folded in even when a detail kept its old arrival under the rule
            // above. dataincr can therefore be earlier than every detail's arrival.
            if (nuovaarrivo < dataincr) dataincr = nuovaarrivo;
            if (nuovapartenza > datafincr) datafincr = nuovapartenza;

            // The reservation start only changes when the new start is on or after the working
            // date. The end always follows the latest departure.
            if (ItemCorrente.DataInizio != dataincr && dataincr >= DatiGeneraliHotel.DataLavoro)
                ItemCorrente.DataInizio = dataincr;
            if (ItemCorrente.DataFine != datafincr)
                ItemCorrente.DataFine = datafincr;
            // Reservation Durata is recomputed in nights from the updated span.
            ItemCorrente.Durata = ItemCorrente.DataFine.Subtract(ItemCorrente.DataInizio).Days;
            if (swAddebiti == true)
            {
                if (MessageBox.Show("ATTENZIONE! Esistono prezzi con data successiva o pari alla data partenza! Li cancello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    foreach (Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)//pulizia addebiti
                    {
                        if (ui.swTutti == true || itemd.CodiceHash == DettaglioCorrente.CodiceHash)
                        {
                            // Keeps only the charges that start before the departure and replaces
                            // the collection instance with a new one.
                            itemd.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>(itemd.ListaAddebiti.Where(x => x.DataInizio < itemd.DataPartenza).ToList());
                            // Any charge that ends on or after the last night becomes open-ended.
                            // With a departure on the 10th, a charge ending on the 9th or later
                            // gets a null DataFine.
                            itemd.ListaAddebiti.Where(x => x.DataFine >= itemd.DataPartenza.AddDays(-1)).ToList().ForEach(s => s.DataFine = null);
                        }
                    }
                }
            }
            // Aggiorna runs after all the date changes and before the provider reprices the
            // charges.
            Aggiorna(false);

            //controllo riaggiorno se ho modificato date di addebiti e sconti con check in
            if (swCheckin == true)
            {
                // For checked-in reservations, every charge of the affected details is
                // recalculated through the provider with DettaglioCorrente and AddebitoCorrente
                // set. When the detail has discounts, they are reapplied after each charge.
                foreach (Prenotazionidettaglio itemd in ItemCorrente.ListaDettaglio)
                {
                    if (ui.swTutti == true || itemd.CodiceHash == DettaglioCorrente.CodiceHash)
                    {
                        DettaglioCorrente = itemd;
                        foreach (Prenotazioniaddebiti addebito in itemd.ListaAddebiti)
                        {
                            AddebitoCorrente = addebito;
                            provider.AggiornaAddebitiCasa(DettaglioCorrente, AddebitoCorrente);
                            if(itemd.ListaSconti.Count() != 0) provider.AggiornaScontoAddebiti(itemd);
                        }
                    }
                }

            }

        }

        internal void ControlloVoucher()
        {
            // Checks only when a client id and a non-blank voucher are both set. A false answer
            // from the provider means the voucher is already stored, and the user only gets a
            // warning.
            if(Libreria.FunzioniNumeriche.IsNullOrZero(this.ItemCorrente.IdClifor) == false && string.IsNullOrWhiteSpace(this.ItemCorrente.Voucher) == false)
            {
                if (provider.ControlloVoucher(this.ItemCorrente.IdClifor, this.ItemCorrente.Voucher, this.ItemCorrente.Id) == false)
                    MessageBox.Show("ATTENZIONE! Voucher già presente in archivio!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            }
        }

        internal void ModificaNoteCamera(ObservableCollection<Prenotazionirisorse> listacamere)
        {
            // The dialog gets both this view model and the room list whose notes it edits.
            WPFPrenotazioniNoteCamere win = new WPFPrenotazioniNoteCamere(this, listacamere);
            win.ShowDialog();
        }

        internal void StampaCamereLibere()
        {
            // Works in two modes. The range mode lists rooms free from the arrival to the
            // departure. The single-day mode (swTutte) also shows how many days each free room
            // stays free.
            WPFPrenotazioniCamereLibere winpuls = new WPFPrenotazioniCamereLibere();
            winpuls.DataArrivo = DatiGeneraliHotel.DataLavoro;
            winpuls.ShowDialog();
            if (winpuls.DialogResult != true) return;
            DateTime dataarrivo = Convert.ToDateTime(winpuls.DataArrivo);
            DateTime datapartenza = Convert.ToDateTime(winpuls.DataPartenza);
            // A reversed range ends the range mode quietly. The single-day mode ignores the
            // departure date.
            if (datapartenza < dataarrivo && winpuls.swTutte == false) return;
            ObservableCollection<CameraLibera> listacamere = new ObservableCollection<CameraLibera>();

            if (winpuls.swTutte == false)
            {
                //controllo libere
                foreach (Risorse item in ListaCamere)
                {
                    bool disponibile = true;
                    // A room whose own validity window does not overlap the requested period is
                    // skipped before any booking check.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.DataInizio) && item.DataInizio > datapartenza) disponibile = false;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.DataFine) && item.DataFine < dataarrivo) disponibile = false;
                    if (disponibile == true)
                    {
                        // First throws if a room has a type id with no match in
                        // ListaTipologieCamere. Rooms whose type allows overbooking are left off
                        // the list.
                        Tipologierisorse tipo = ListaTipologieCamere.First(x => x.Id == item.IdTipologieRisorse);
                        if (tipo.swOverbooking == false || tipo.swOverbooking == null)
                        {
                            if (VarieHotel.ControlloRisorsa(0, item.Id, dataarrivo, datapartenza) == true)
                            {
                                listacamere.Add(new CameraLibera() { Camera = item.Codice, Tipologia = tipo.Codice });
                            }
                        }
                    }

                }
                List<Main.ParametriReport> listaparrep = new List<Main.ParametriReport>();
                Main.ParametriReport paramint = new Main.ParametriReport();
                paramint.Nome = "Intestazione";
                paramint.Valore = "Elenco camere libere dal " + dataarrivo.ToShortDateString() + " al " + datapartenza.ToShortDateString();
                listaparrep.Add(paramint);

                // The report gets the free-room list together with a single header parameter built
                // from the two dates.
                Main.ElsatixRepo winprint = new Main.ElsatixRepo("Prenotazioni", listacamere, "ElencoCamereLibere.rdlc", listaparrep);
                winprint.ShowDialog();
            }
            else
            {
                // Collapses the period to the arrival day, so rooms are checked for that one date
                // only.
                datapartenza = dataarrivo;

                foreach (Risorse item in ListaCamere)
                {
                    bool disponibile = true;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.DataInizio) && item.DataInizio > datapartenza) disponibile = false;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.DataFine) && item.DataFine < dataarrivo) disponibile = false;
                    if (disponibile == true)
                    {
                        Tipologierisorse tipo = ListaTipologieCamere.First(x => x.Id == item.IdTipologieRisorse);
                        if (tipo.swOverbooking == false || tipo.swOverbooking == null)
                        {
                            if (VarieHotel.ControlloRisorsa(0, item.Id, dataarrivo, datapartenza) == true)
                            {
                                // Impegno is the number of days from the arrival to the room's
                                // next commitment from the provider. For example, an arrival on
                                // the 5th and a commitment on the 9th give "4". With no commitment
                                // it shows "n.d.".
                                DateTime? dataprevuta = provider.CaricaImpegnoCamera(dataarrivo, item.Id);
                                string impegno = "n.d.";
                                if(dataprevuta != null)
                                {
                                    impegno = ((DateTime)dataprevuta).Subtract(dataarrivo).Days.ToString();
                                }
                                listacamere.Add(new CameraLibera() { Camera = item.Codice, Tipologia = tipo.Codice, Impegno = impegno });
                            }                            
                        }
                    }

                }
                List<Main.ParametriReport> listaparrep = new List<Main.ParametriReport>();
                Main.ParametriReport paramint = new Main.ParametriReport();
                paramint.Nome = "Intestazione";
                paramint.Valore = "Elenco camere libere dal " + dataarrivo.ToShortDateString();
                listaparrep.Add(paramint);

                Main.ElsatixRepo winprint = new Main.ElsatixRepo("Prenotazioni", listacamere, "ElencoCamereLibereGiorni.rdlc", listaparrep);
                winprint.ShowDialog();
            }

        }

        internal void GestioneAllegati()
        {
            // Attachments are keyed by the reservation's Progressivo together with the "PH"
            // prefix.
            Documenti par = new Documenti();
            par.Id = this.ItemCorrente.Progressivo;
            par.Prefisso = "PH";
            WPFGestioneDocumenti win = new WPFGestioneDocumenti(par);
            win.ShowDialog();
        }

        /// <summary>
        /// Sets swRichiamoEsterno before merging. AccorpaPrenotazione then skips its opening
        /// refresh and returns right after the provider call, without reloading or unlocking.
        /// </summary>
        public void AccorpaEsterno(int idprenotazione)
        {
            swRichiamoEsterno = true;
            // Turns the id into a progressive number, because GetPrenotazione is looked up by
            // progressive.
            int progressivo = provider.GetProgressivoPrenotazione(idprenotazione);
            ItemCorrente = GetPrenotazione(progressivo);
            if (ItemCorrente == null) return;
            AccorpaPrenotazione();
        }

        /// <summary>
        /// Asks for a second reservation and checks that both have the same lodging facility,
        /// client and rate contract. It also asks for confirmation when the channel differs or the
        /// periods do not overlap, then has the provider merge the two into the current id.
        /// </summary>
        internal void AccorpaPrenotazione()
        {
            //riaggiorno
            if (swRichiamoEsterno == false) Aggiorna(false);
            // Saves the current id before the dialogs, because it is used to reload the result at
            // the end.
            int id = this.ItemCorrente.Id;
            InputBox finestraInput = new InputBox("Numero prenotazione", TipoTexbox.NumeroIntero, 10);
            finestraInput.ShowDialog();
            if (finestraInput.DialogResult == false) return;

            // The typed number goes to GetPrenotazione, the same lookup AccorpaEsterno feeds with
            // a progressive. A value of 0 is accepted only in debug mode.
            int idprenotazione = Convert.ToInt32(finestraInput.Valore);
            if (idprenotazione == 0 && InfoGlobali.ModalitaDebug == false) return;

            Prenotazioni.Model.Prenotazioni daprenot = GetPrenotazione(idprenotazione);
            if (daprenot == null) return;

            //controllo stato della prenotazione da accorpare
            if (daprenot.Stato == "CA" || daprenot.Stato == "CI") return;

            //controllo struttura ricettiva
            if (ItemCorrente.IdStrutturaRicettiva != daprenot.IdStrutturaRicettiva)
            {
                MessageBox.Show("Strutture ricettive diverse! Impossibile accorpare!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            //controllo se stessa agenzia
            if (ItemCorrente.IdClifor != daprenot.IdClifor || ItemCorrente.IdCtrHotel != daprenot.IdCtrHotel)
            {
                MessageBox.Show("Agenzia e/o listino diversi! Impossibile accorpare!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            //controllo se stesso canale (solo informativo)
            if (ItemCorrente.IdCanale != daprenot.IdCanale)
            {
                if (MessageBox.Show("Canale non coincidente! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }

            //controllo periodo in comune
            if (daprenot.DataFine <= ItemCorrente.DataInizio || daprenot.DataInizio > ItemCorrente.DataFine)
            {
                // The periods count as disjoint when the other reservation ends on or before the
                // current start, or starts after the current end. For example, current dates of
                // the 10th to the 15th and other dates of the 5th to the 10th trigger this
                // question.
                if (MessageBox.Show("Nessun periodo in comune! Confermi lo stesso?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            // The merged reservation keeps the current state, unless the check-out override just
            // below replaces it.
            string stato = ItemCorrente.Stato;
            bool finales = false;

            // A full fusion needs one detail and one starting room row on each side, with the
            // current departure equal to the other's arrival. For example, a stay from the 1st to
            // the 5th followed by one from the 5th to the 8th qualifies. Anything else is an
            // aggregation.
            if (ItemCorrente.ListaDettaglio.Count == 1 && daprenot.ListaDettaglio.Count == 1 && 
                ItemCorrente.ListaDettaglio[0].ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == ItemCorrente.ListaDettaglio[0].DataArrivo).Count() == 1 && 
                daprenot.ListaDettaglio[0].ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == daprenot.ListaDettaglio[0].DataArrivo).Count() == 1 &&
                ItemCorrente.ListaDettaglio[0].DataPartenza == daprenot.ListaDettaglio[0].DataArrivo)
            {

                if (MessageBox.Show("Confermi la fusione della prenotazione " + daprenot.Progressivo.ToString() + " " + daprenot.Descrizione + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                finales = true;
            }
            else
            {
                if (MessageBox.Show("Confermi l'accorpamento della prenotazione " + daprenot.Progressivo.ToString() + " " + daprenot.Descrizione + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            }           
            //stato checkout forzato
            if (daprenot.Stato != "CK" && ItemCorrente.Stato == "CK") stato = daprenot.Stato;
            // The provider gets both ids, the state that results from the rule above, and a flag
            // that picks fusion or aggregation.
            provider.ConfermaAccorpamento(id, daprenot.Id, stato, finales);
            if (swRichiamoEsterno == true) return;
            // Reloads the current reservation by the saved id into daprenot, then releases the
            // table lock on the current record and reopens the reloaded record with Modifica.
            daprenot = provider.GetPrenotazioneById(id);
            Libreria.Lock.UnLockTable("Prenotazioni", ItemCorrente.Id);
            Modifica(daprenot);
        }

        /// <summary>
        /// Takes the last group of a new GUID, which is 12 upper-case hex characters. It repeats
        /// until the provider reports that the code is unused, checking with a null client id so
        /// all clients are included.
        /// </summary>
        public string creatVoucher()
        {
            string numeroVoucher;
            do
            {
                Guid g = Guid.NewGuid();
                numeroVoucher = g.ToString().ToUpper().Split('-').Last();
            } 
            while (this.provider.ControlloVoucher(null, numeroVoucher, this.ItemCorrente.Id) == false);            
            return numeroVoucher;
        }

        internal void EmailPrenotazione()
        {
            // The e-mail dialog gets this view model and works with its current state.
            WPFPrenotazioniEmail win = new WPFPrenotazioniEmail(this);
            win.ShowDialog();
        }
    }
}
