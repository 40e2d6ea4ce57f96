/*
 * Handles the rooming list and the charges of the current booking. Removing a rooming member takes
 * it out of the list and out of every booking line, then selects a neighbour and renumbers.
 * Printing builds one row per member that has a registry record, sorts the rows and shows a
 * report. Charges are edited through AddebitoCorrente: AggiungiAddebito or ModificaAddebito start
 * the edit, ControlloReparti and CompletaArrangiamento fill in the department and defaults,
 * AggiornaAddebito validates the charge and stores it in DettaglioCorrente.ListaAddebiti, and
 * CancellaAddebito removes it. ItemCorrente, DettaglioCorrente, ListaReparti and the
 * swAggiornamento flags are shared across these methods.
 */
using Libreria;
using Main;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using LibreriaHotel.Model;
using System.Linq;
using Newtonsoft.Json;
using Servizi = Prenotazioni.Model.Servizi;
using Servizireparti = Prenotazioni.Model.Servizireparti;
using Reparti = Prenotazioni.Model.Reparti;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        internal void CancellaComponenteRooming()
        {
            // The index is taken before removal so that the member sliding into that slot can be
            // selected next. For example, removing index 1 from four members leaves three; index 1
            // is selected and indices 1 and 2 get Progressivo 2 and 3.
            int progdel = ListaRooming.IndexOf(ComponenteCorrente);
            ListaRooming.Remove(ComponenteCorrente);
            // Each booking line is searched by Id for the removed member, so it no longer appears
            // under any line.
            foreach (Prenotazionidettaglio detcorr in ItemCorrente.ListaDettaglio)
            {
                Prenotazionicomponenti compcorr = detcorr.ListaComponenti.FirstOrDefault(z => z.Id == ComponenteCorrente.Id);
                if (compcorr != null)
                {
                    detcorr.ListaComponenti.Remove(ComponenteCorrente);
                }
            }
            // Renumbering is needed only when some member followed the removed one; numbers are
            // one-based positions.
            if (ListaRooming.Count() > progdel)
            {
                ModificaComponente(ListaRooming[progdel], uccomponenti);
                for (int i = progdel; i < ListaRooming.Count(); i++)
                {
                    ListaRooming[i].Progressivo = i + 1;
                }
            }
            else if (ListaRooming.Count() != 0)
            {
                // When the removed member was last, the new last member is selected; an empty list
                // leaves nothing selected.
                ModificaComponente(ListaRooming.Last(), uccomponenti);
            }
        }

        internal void StampaRooming()
        {
            // A null or empty rooming list returns without showing any report.
            if (ListaRooming == null) return;
            if (ListaRooming.Count() == 0) return;
            ObservableCollection<RoomingListStampa> listastampa = new ObservableCollection<RoomingListStampa>();
            foreach (var record in ListaRooming)
            {
                // Members without a registry record are left out of the print.
                if (record.Anagrafica != null)
                {
                    RoomingListStampa newstampa = new RoomingListStampa();
                    // The room stays empty when the member has no arrival room.
                    if (record.CameraArrivo != null) newstampa.Camera = record.CameraArrivo.CodiceRisorsa;
                    newstampa.Nome = record.Anagrafica.RagionprineVane;
                    Prenotazionidettaglio det = ItemCorrente.ListaDettaglio.FirstOrDefault(z => z.Id == record.IdPrenotazioniDettaglio);
                    // A member not tied to any booking line takes bridator dates from the first line,
                    // which assumes the booking has at least one line.
                    if (det == null) det = ItemCorrente.ListaDettaglio[0];
                    newstampa.DataArrivo = det.DataArrivo;
                    newstampa.DataPartenza = det.DataPartenza;
                    listastampa.Add(newstampa);
                }
            }
            // No report is shown when every member was skipped.
            if (listastampa.Count() == 0) return;
            // With no rooms assigned the rows are sorted by name without asking; otherwise Yes
            // sorts by name and No sorts by room code as text.
            if (listastampa.Where(x => !string.IsNullOrEmpty(x.Camera)).Count() == 0)
            {
                listastampa = new ObservableCollection<RoomingListStampa>(listastampa.OrderBy(z => z.Nome));
            }
            else 
            {   
                if (MessageBox.Show("Ordinata alfabeticamente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                    listastampa = new ObservableCollection<RoomingListStampa>(listastampa.OrderBy(z => z.Nome));
                else
                    listastampa = new ObservableCollection<RoomingListStampa>(listastampa.OrderBy(z => z.Camera));
            }

            // For this licence value, rows with an empty name are also dropped.
            if (InfoGlobali.LicenzaUso == "862") listastampa = new ObservableCollection<RoomingListStampa>(listastampa.Where(x => !string.IsNullOrEmpty(x.Nome)));

            // The report gets two parameters: a header with the booking description and its start
            // and end in short date format, and a fixed title.
            List<ParametriReport> listapar = new List<ParametriReport>();
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "Intestazione";
            par1.Valore = "Prenotazione " + ItemCorrente.Descrizione + " dal " + ItemCorrente.DataInizio.ToShortDateString() + " al " + ItemCorrente.DataFine.ToShortDateString();
            listapar.Add(par1);
            ParametriReport par2 = new ParametriReport();
            par2.Nome = "Intestazione1";
            par2.Valore = "Rooming list ";
            listapar.Add(par2);

            // The report opens modally with the data source name, the rows and the report
            // definition file.
            ElsatixRepo stampa = new ElsatixRepo("Prenotazioni", listastampa, "ElencoRoomingList.rdlc", listapar);
            stampa.ShowDialog();

        }
        /// <summary>
        /// Starts a new charge on the current booking line, dated from bridator arrival and defaulting
        /// to the hotel's default board arrangement when one is configured.
        /// </summary>
        internal bool AggiungiAddebito()
        {
            // swAggiornamento marks an edit in progress; the department flag is reset until
            // ControlloReparti runs. The default service stays null if its Id is not in
            // ListaServizi. The method always returns true.
            AddebitoCorrente = new Prenotazioniaddebiti();
            AddebitoCorrente.DataInizio = DettaglioCorrente.DataArrivo;
            swAggiornamento = true;
            swAggiornamentoReparto = false;
            if (DatiGeneraliHotel.IdArrangiamentoDefault.HasValue) AddebitoCorrente.Servizio = ListaServizi.FirstOrDefault(x => x.Id == DatiGeneraliHotel.IdArrangiamentoDefault.Value);
            VisibilitaCancellazioneAddebito = Visibility.Visible;
            return true;
        }
        internal void ModificaAddebito(Prenotazioniaddebiti prenotazioniaddebiti)
        {
            VisibilitaCancellazioneAddebito = Visibility.Visible;
            AddebitoCorrente = prenotazioniaddebiti;
            // The department list is rebuilt for the charge's service before editing, so
            // ListaReparti matches it.
            ControlloReparti(AddebitoCorrente.Servizio);
            swAggiornamento = true;
            string listafatture = string.Empty;
            // The invoiced-charge check is skipped in comparison mode; otherwise an already
            // invoiced charge is shown with a warning and bridator delete button is hidden.
            if (!swConfronto)
                if (provider.LeggiAddebiti(prenotazioniaddebiti.Id, true,out listafatture))
                {
                    VisibilitaCancellazioneAddebito = Visibility.Collapsed;
                    MessageBox.Show("ATTENZIONE! Presenza di addebiti già fatturati!" + Environment.NewLine + listafatture, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
        }
        internal void AggiornaAddebito()
        {
            // Every failed check below shows a message and returns, leaving AddebitoCorrente and
            // swAggiornamento as they were.
            if (AddebitoCorrente == null) return;
            // A department that is set must be one of those allowed for the service in
            // ListaReparti.
            if (AddebitoCorrente.IdReparto != 0 && ListaReparti != null)
            {
                if (ListaReparti.FirstOrDefault(x => x.Id == AddebitoCorrente.IdReparto) == null)
                {
                    MessageBox.Show("Correggere il reparto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }
            // Charges count as locked when the provider reports existing entries for this charge,
            // when the booking is in state EA with a paying member, or when any member of the line
            // is marked present. Locked charges are written through the provider at once.
            bool swAddebitiBloccati = false;
            string listafatture = string.Empty;
            if (provider.LeggiAddebiti(AddebitoCorrente.Id, false,out listafatture)) swAddebitiBloccati = true;
            if (ItemCorrente.Stato == "EA" && ItemCorrente.IdComponentePagante.HasValue) swAddebitiBloccati = true;
            foreach (Prenotazionicomponenti comp in DettaglioCorrente.ListaComponenti)
                if (comp.swPresente.GetValueOrDefault())
                    swAddebitiBloccati = true;
            if (AddebitoCorrente.Servizio == null)
            {
                MessageBox.Show("Inserire la prestazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            if (AddebitoCorrente.Addebito == null)
            {
                MessageBox.Show("Inserire la voce di addebito!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            // The start date must be set and fall within the line's arrival and departure, both
            // inclusive. For example, with arrival on the 10th and departure on the 14th, a start
            // on the 15th is rejected.
            if (AddebitoCorrente.DataInizio == DateTime.MinValue || (AddebitoCorrente.DataInizio != DateTime.MinValue && (AddebitoCorrente.DataInizio < DettaglioCorrente.DataArrivo || AddebitoCorrente.DataInizio > DettaglioCorrente.DataPartenza)))
            {
                MessageBox.Show("Data iniziale non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            if (AddebitoCorrente.DataFine != null)
            {
                // An end date outside the stay is rejected only if it is also before the hotel
                // working date, so out-of-range end dates on or after that date pass.
                if (AddebitoCorrente.DataFine != DateTime.MinValue && (AddebitoCorrente.DataFine < DettaglioCorrente.DataArrivo || AddebitoCorrente.DataFine > DettaglioCorrente.DataPartenza) &&
                     AddebitoCorrente.DataFine < DatiGeneraliHotel.DataLavoro)
                {
                    MessageBox.Show("Data finale non valida!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    return;
                }
            }
            if (AddebitoCorrente.DataFine != null && AddebitoCorrente.DataFine != DateTime.MinValue && AddebitoCorrente.DataFine < AddebitoCorrente.DataInizio)
            {
                MessageBox.Show("Date non valide!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            if (AddebitoCorrente.Quantita == 0)
            {
                MessageBox.Show("Inserire la quantità!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            // A charge with the same service, department, start and charge type asks for
            // confirmation, with No as the default answer.
            Prenotazioniaddebiti staddebito = DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.IdServizio == AddebitoCorrente.IdServizio && x.IdReparto == AddebitoCorrente.IdReparto && x.DataInizio == AddebitoCorrente.DataInizio && x.TipoAddebito == AddebitoCorrente.TipoAddebito);
            if (staddebito != null && staddebito != AddebitoCorrente)
            {
                if (MessageBox.Show("Servizio già presente! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            // For board arrangements (type A), a second arrangement with the same start and charge
            // type on the line also asks for confirmation.
            if (AddebitoCorrente.Servizio.htlTipoServizio == "A")
            {
                staddebito = DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.Servizio.htlTipoServizio == "A" && x.DataInizio == AddebitoCorrente.DataInizio && x.TipoAddebito == AddebitoCorrente.TipoAddebito && x != AddebitoCorrente);
                if (staddebito != null)
                {
                    if (MessageBox.Show("Arrangiamento già presente! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                }
            }
            // A new charge for a service that is not an arrangement needs at least one department.
            if (AddebitoCorrente.Id == 0 && AddebitoCorrente.Servizio.Reparti.Count() == 0 && AddebitoCorrente.Servizio.htlTipoServizio != "A")
            {
                MessageBox.Show("Servizio non valido!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            // A service whose end-of-use date is before the charge start can still be used after
            // confirmation.
            if (!AddebitoCorrente.Servizio.DataFineUtilizzo.IsNullOrZero() && AddebitoCorrente.DataInizio > AddebitoCorrente.Servizio.DataFineUtilizzo)
            {
                if (MessageBox.Show("Servizio obsoleto! Ne confermi l'utilizzo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }
            AddebitoCorrente.IdPrenotazioniDettaglio = DettaglioCorrente.Id;
            // A new charge is appended, and the list is then replaced by a copy sorted by start
            // date and service code. The collection instance changes, so outside references to the
            // old list go stale.
            if (DettaglioCorrente.ListaAddebiti.IndexOf(AddebitoCorrente) < 0)
            {
                DettaglioCorrente.ListaAddebiti.Add(AddebitoCorrente);
                DettaglioCorrente.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>(DettaglioCorrente.ListaAddebiti.OrderBy(o => o.DataInizio).ThenBy(o => o.Servizio.Codice));
            }
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
            bool aggiornato = false;
            // With a paying member, only this charge is sent externally. Otherwise every charge of
            // the line is rewritten and discounts are recomputed if any exist; aggiornato records
            // that the rewrite happened.
            if (swAddebitiBloccati)
            {
                if (ItemCorrente.IdComponentePagante.HasValue)
                {
                    provider.AggiornaAddebitoEsterno(ItemCorrente.IdComponentePagante.Value, AddebitoCorrente);
                }
                else
                {
                    foreach (Prenotazioniaddebiti addebito in DettaglioCorrente.ListaAddebiti)
                        provider.AggiornaAddebitiCasa(DettaglioCorrente, addebito);
                    aggiornato = true;
                    if (DettaglioCorrente.ListaSconti.Count() != 0)
                        provider.AggiornaScontoAddebiti(DettaglioCorrente);
                }
            }
            // An arrangement starting after arrival closes the previous open one: the latest
            // arrangement starting earlier, excluding this one by hash code, gets its end set to
            // the day before. For example, a new start on the 12th gives an open arrangement from
            // the 10th an end on the 11th.
            if (AddebitoCorrente.Servizio.htlTipoServizio == "A" && AddebitoCorrente.DataInizio != DettaglioCorrente.DataArrivo)
            {
                int hashcode = AddebitoCorrente.GetHashCode();
                DateTime dataprec = AddebitoCorrente.DataInizio;
                AddebitoCorrente = DettaglioCorrente.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A" && x.GetHashCode()!=hashcode && x.DataInizio < dataprec).OrderByDescending(x => x.DataInizio).FirstOrDefault();
                if (AddebitoCorrente != null && AddebitoCorrente.DataFine.IsNullOrZero())
                {
                    AddebitoCorrente.DataFine = dataprec.AddDays(-1);
                    // The closed arrangement is written only when the charges were just rewritten.
                    if (aggiornato) provider.AggiornaAddebitiCasa(DettaglioCorrente, AddebitoCorrente);
                }
            }
            // Clearing the current charge ends the edit.
            AddebitoCorrente = null;
            // For a new booking under a hotel contract, applicable discounts offer a jump to the
            // discount section.
            if (ItemCorrente.IdCtrHotel.HasValue && ItemCorrente.Id == 0 && ControlloSconti(true))
            {
                if (MessageBox.Show("Presenza di sconti applicabili! Accedo alla sezione sconti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes) RichiamoDettaglioSconti();
            }

        }

        internal void AggiornaAddebitiCasa(Prenotazioniaddebiti addebito)
        {
            // Writes one charge of the current line through the provider.
            provider.AggiornaAddebitiCasa(DettaglioCorrente, addebito);
        }

        internal void AggiornaScontoAddebiti()
        {
            // Recomputes the discounts of the current line through the provider.
            provider.AggiornaScontoAddebiti(DettaglioCorrente);
        }

        internal void CancellaAddebito()
        {
            // AddebitoCorrente must be set. The stored record is deleted only when it has a
            // non-zero Id, so a charge that was never saved is only removed from the list.
            if (DettaglioCorrente.ListaAddebiti.IndexOf(AddebitoCorrente) >= 0) DettaglioCorrente.ListaAddebiti.Remove(AddebitoCorrente);
            if (AddebitoCorrente.Id != 0) provider.CancellaAddebitiCasa(AddebitoCorrente.Id);
            AddebitoCorrente = null;
            swAggiornamento = false;
            ItemCorrente.swModificato = true;
        }

        /// <summary>
        /// Returns false only for a null service and true otherwise, even when the arrangement
        /// branch stops early.
        /// </summary>
        internal bool ControlloReparti(Servizi servizio)
        {
            bool richiedi = false;
            swAggiornamentoReparto = false;
            if (servizio == null) return richiedi;
            switch (servizio.htlTipoServizio)
            {
                // For an arrangement, the price is checked first; without a current charge nothing
                // more is filled in.
                case "A":
                    ControlloPrezzo(servizio);
                    if (AddebitoCorrente == null) return true;
                    CompletaArrangiamento(servizio);
                    break;
                default:
                    // A service with no departments may use any department; otherwise only bridator
                    // own, which must exist in the full list or First throws.
                    if (servizio.Reparti.Count() == 0) ListaReparti = new ObservableCollection<Reparti>(ListaRepartiCompleta);
                    else
                    {
                        ListaReparti = new ObservableCollection<Reparti>();
                        foreach (Servizireparti item in servizio.Reparti)
                        {
                            ListaReparti.Add(ListaRepartiCompleta.First(x => x.Id == item.IdReparto));
                        }
                    }
                    // Departments are ordered by Id. The current department is kept if it is still
                    // allowed; otherwise the first one is taken.
                    ListaReparti = new ObservableCollection<Reparti>(ListaReparti.OrderBy(o => o.Id));
                    if (AddebitoCorrente.IdReparto != 0 && ListaReparti.FirstOrDefault(x => x.Id == AddebitoCorrente.IdReparto) != null) AddebitoCorrente.Reparto = ListaReparti.First(x => x.Id == AddebitoCorrente.IdReparto);
                    else
                    {
                        AddebitoCorrente.Reparto = ListaReparti[0];
                        AddebitoCorrente.IdReparto = AddebitoCorrente.Reparto.Id;
                    }
                    // With more than one department the user may choose, which is signalled
                    // through swAggiornamentoReparto.
                    if (servizio.Reparti.Count() > 1) swAggiornamentoReparto = true;
                    // With exactly one department, that department is forced and the price is
                    // checked for it.
                    if (servizio.Reparti.Count() == 1)
                    {
                        AddebitoCorrente.Reparto = ListaReparti.First(x => x.Id == servizio.Reparti[0].IdReparto);
                        AddebitoCorrente.IdReparto = AddebitoCorrente.Reparto.Id;
                        ControlloPrezzo(servizio);
                    }
                    // Defaults fill in only empty values: quantity 1, charge type P when the
                    // service is charged per person and C otherwise, and Addebito C.
                    if (AddebitoCorrente.Quantita == 0) AddebitoCorrente.Quantita = 1;
                    if (string.IsNullOrEmpty(AddebitoCorrente.TipoAddebito))
                    {
                        if (servizio.htlswAddebitoPersona.GetValueOrDefault())
                            AddebitoCorrente.TipoAddebito = "P";
                        else
                            AddebitoCorrente.TipoAddebito = "C";
                    }
                    if (string.IsNullOrEmpty(AddebitoCorrente.Addebito)) AddebitoCorrente.Addebito = "C";
                    break;
            }
            return true;
        }

        internal void CompletaArrangiamento(Servizi servizio)
        {
            // Quantity is always reset to 1 for an arrangement, overwriting any value entered
            // earlier.
            AddebitoCorrente.Periodicita = servizio.htlPeriodicita;
            AddebitoCorrente.Quantita = 1;
            if (string.IsNullOrEmpty(AddebitoCorrente.TipoAddebito))
            {
                if (servizio.htlswAddebitoPersona.GetValueOrDefault())
                    AddebitoCorrente.TipoAddebito = "P";
                else
                    AddebitoCorrente.TipoAddebito = "C";
            }
            if (string.IsNullOrEmpty(AddebitoCorrente.Addebito))
            {
                if (ItemCorrente.Clifor != null)
                {
                    // Addebito becomes A when the customer has no relationship type or has this
                    // specific type, and C otherwise or when there is no customer.
                    if (!ItemCorrente.Clifor.htlTipoRapporto.HasValue || ItemCorrente.Clifor.htlTipoRapporto == 12975)
                        AddebitoCorrente.Addebito = "A";
                    else
                        AddebitoCorrente.Addebito = "C";
                }
                else AddebitoCorrente.Addebito = "C";
            }
            // Arrangements use only departments with production type 1, ordered by Id, and the
            // first of these is assigned.
            ListaReparti = new ObservableCollection<Reparti>(ListaRepartiCompleta.Where(x => x.TipoProduzione == 1).OrderBy(o => o.Id));
            AddebitoCorrente.Reparto = ListaReparti[0];
            AddebitoCorrente.IdReparto = AddebitoCorrente.Reparto.Id;
        }
    }
}
