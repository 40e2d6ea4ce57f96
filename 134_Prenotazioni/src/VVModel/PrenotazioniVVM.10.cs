/*
 * Drives the detail panel for one stay (DettaglioCorrente) inside the open booking (ItemCorrente).
 * Each Richiamo method marks its button on PannelloDettaglio, builds a user control bound to this
 * view-model and makes it the only child of FrameDettaglio. ModificaDettaglio edits a clone of a
 * stay, so changes reach ItemCorrente.ListaDettaglio only when AggiornaDettaglio validates them
 * and writes a new clone back, matched by CodiceHash. Along the way AggiornaDettaglio may widen
 * the booking dates and drop rooms that fall outside the stay, detaching them from the guests
 * through CancellaCameraComponenti. A contract-type change on the stay can reprice its arrangement
 * charges from the price list.
 */
using Controlli;
using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Obvitix = LibreriaHotel.Model.Obvitix;
using System.Collections.ObjectModel;
using Newtonsoft.Json;
using Libreria.Model;
using Microsoft.Data.SqlClient;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region Dettaglio servizi 

        /// <summary>
        /// Shows the conditions area only if the booking has a contract and the stay an arrival
        /// date, a ListaDate row (the first in list order with DataInizio on or before arrival)
        /// exists, and that row's season has at least one discount.
        /// </summary>
        private void RichiamoDettaglioSconti()
        {
            PannelloDettaglio.BottoneAttivo = "Sconti";
            // Hidden is set first, so any failing check below leaves the conditions area hidden.
            VisibilitaCondizioni = Visibility.Hidden;
            if (!ItemCorrente.IdCtrHotel.IsNullOrZero() && DettaglioCorrente.DataArrivo != DateTime.MinValue)
            {
                var listinocorrente = PrendiListino(ItemCorrente.IdCtrHotel);
                var dataok = listinocorrente.ListaDate.FirstOrDefault(x => x.DataInizio <= DettaglioCorrente.DataArrivo);
                if (dataok != null)
                {
                    var stagioneok = CercaStagione(listinocorrente, dataok.IdCtrHotelStagioni);
                    if (stagioneok.ListaSconti.Count() != 0) VisibilitaCondizioni = Visibility.Visible;
                }
            }


            UCPrenotazioniDettaglioSconti uc = new UCPrenotazioniDettaglioSconti(this);
            // Clearing before adding keeps exactly one panel in the frame.
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(uc);

            // The panel starts with swAggiornamento cleared and a new empty discount as
            // ScontoCorrente.
            swAggiornamento = false;
            ScontoCorrente = new Prenotazioni.Model.Prenotazionisconti();


        }

        /// <summary>
        /// Same pattern as the discounts panel, with no price-list check and a new empty meal as
        /// PastoCorrente.
        /// </summary>
        private void RichiamoDettaglioPasti()
        {
            PannelloDettaglio.BottoneAttivo = "Pasti";

            UCPrenotazioniDettaglioPasti uc = new UCPrenotazioniDettaglioPasti(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(uc);
            swAggiornamento = false;
            PastoCorrente = new Prenotazioni.Model.Prenotazionipasti();
        }

        private void RichiamoDettaglioSpostamenti()
        {

            // Id 0 marks a booking that has not been saved, and the room moves need the stored
            // booking.
            if (ItemCorrente.Id == 0)
            {
                System.Windows.MessageBox.Show("Prenotazione nuova! Non utilizzare spostamenti senza aver prima salvato la prenotazione", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }

            PannelloDettaglio.BottoneAttivo = "Spostamenti";

            // After Aggiorna(false) the booking is reloaded from the provider, so the panel works
            // on the stored data and not on the in-memory graph.
            Aggiorna(false);
            // The stay's Id is kept before ItemCorrente is replaced; First then throws if the
            // reloaded booking has no stay with that Id.
            int iddettaglio = DettaglioCorrente.Id;
            ItemCorrente = provider.GetPrenotazioneById(ItemCorrente.Id);
            foreach (var item in ItemCorrente.ListaDettaglio) CalcolaTotaliTipologie(item);
            DettaglioCorrente = ItemCorrente.ListaDettaglio.First(x => x.Id == iddettaglio);
            CalcolaTotaliTipologie(DettaglioCorrente);

            // Arrival rooms are those with a null start or a start equal to the arrival;
            // ControlliDettaglio stores a start on the arrival day as null.
            ListaCamereArrivo = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>(DettaglioCorrente.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == DettaglioCorrente.DataArrivo).OrderBy(x => x.CodiceRisorsa));
            // Move targets include every room of the stay, ordered by resource code like the
            // arrival list.
            ListaCamereSpostamento = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>(DettaglioCorrente.ListaCamere.OrderBy(x => x.CodiceRisorsa));

            var uc = new UCPrenotazioniDettaglioSpostamenti(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(uc);
        }

        /// <summary>
        /// Recounts guests per room: counters are zeroed and each component adds one to its arrival
        /// room and one to the room of each change. Two guests sharing an arrival room give that
        /// room 2.
        /// </summary>
        private void CalcolaOspitiAssegnati()
        {

            foreach (var item in ListaCamereArrivo.Where(x => x != null))
            {
                item.OspitiAssegnati = 0;
            }

            foreach (var item in DettaglioCorrente.ListaComponenti)
            {
                // The count lands on IstanzaCameraArrivo.Risorsa, so it shows in ListaCamereArrivo
                // only if that list holds the same room objects.
                if (item.IstanzaCameraArrivo != null) item.IstanzaCameraArrivo.Risorsa.OspitiAssegnati++;
            }

            foreach (var item in ListaCamereCambio)
            {
                item.OspitiAssegnati = 0;
            }

            foreach (var item in DettaglioCorrente.ListaComponenti)
            {
                foreach (var cambi in item.ListaCambi)
                {
                    cambi.Risorsa.OspitiAssegnati++;
                }
            }
        }

        #endregion

        private void RichiamoRiepilogoTipologie()
        {
            PannelloDettaglio.BottoneAttivo = "Riep. tipologie";

            UCPrenotazioniRiepilogoTipologie uc = new UCPrenotazioniRiepilogoTipologie(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(uc);

            // One column per night, from arrival up to but not including departure; arrival 10th
            // and departure 13th give three columns.
            for (DateTime i = DettaglioCorrente.DataArrivo; i < DettaglioCorrente.DataPartenza; i = i.AddDays(1))
            {
                Controlli.GridViewColumn gv = new Controlli.GridViewColumn();
                // The header is the first five characters of the short date, the day and month in
                // a format such as dd/MM/yyyy.
                gv.Header = i.ToShortDateString().Substring(0, 5);
                gv.Width = 35;
                uc.GrigliaRiepilogo.Columns.Add(gv);

                DataTemplate dt = new DataTemplate();
                FrameworkElementFactory tb = new FrameworkElementFactory(typeof(Controlli.TextBlock));
                // Each column binds to the night's offset from arrival, so the 3-night example
                // binds CamereOccupate[0], [1] and [2].
                System.Windows.Data.Binding bn = new System.Windows.Data.Binding("CamereOccupate[" + i.Subtract(DettaglioCorrente.DataArrivo).Days + "]");
                // With the custom format "###" a zero count shows as an empty cell.
                bn.StringFormat = "###";
                dt.VisualTree = tb;
                tb.SetValue(FrameworkElement.HorizontalAlignmentProperty, HorizontalAlignment.Right);
                tb.SetBinding(System.Windows.Controls.TextBlock.TextProperty, bn);
                gv.CellTemplate = dt;
            }

            // The rows come from the list CalcolaTotaliTipologie returns for the stay, which also
            // fills the CamereOccupate values bound above.
            uc.listViewRiepilogo.ItemsSource = CalcolaTotaliTipologie(DettaglioCorrente);
        }

        internal void EsciPageDettaglioGestione()
        {
            //chiudo la pagina del dettaglio e torno alla produzione
            RivediPageGestione();
        }

        /// <summary>
        /// Runs every check, the stay description included.
        /// </summary>
        internal bool AggiornaDettaglio()
        {
            return AggiornaDettaglio(false);
        }

        /// <summary>
        /// Returns false, leaving the booking unchanged, if a check fails or the user answers No.
        /// Partial mode skips only the description check and the room and guest prompts; the date
        /// checks always run.
        /// </summary>
        internal bool AggiornaDettaglio(bool swcontrolliparziali)
        {
            //faccio tutti i controlli prima vedere se l'utente può tornare alla schermata principale 
            if (DettaglioCorrente.DataPartenza < DettaglioCorrente.DataArrivo || DettaglioCorrente.Durata < 0)
            {
                System.Windows.MessageBox.Show("Data partenza non valida", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;

            }

            else if (string.IsNullOrEmpty(DettaglioCorrente.Descrizione) && !swcontrolliparziali)
            {
                System.Windows.MessageBox.Show("Descrizione non valida", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;

            }
            // The booking range is widened to cover the stay. Example: booking 5th–10th, stay
            // 3rd–8th, the user confirms, DataInizio becomes the 3rd and Durata 7. An unset
            // MinValue date is filled without asking.
            bool swCambioDate = false;
            //verifico le date con il listino selezionato e mi propongo di cambiare le date in quello delle stagioni

            if (ItemCorrente.DataInizio > DettaglioCorrente.DataArrivo || ItemCorrente.DataInizio == DateTime.MinValue)
            {
                if (ItemCorrente.DataInizio != DateTime.MinValue)
                    if (System.Windows.MessageBox.Show("Data arrivo precedente ad inizio prenotazione! Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No) return false;
                ItemCorrente.DataInizio = DettaglioCorrente.DataArrivo;
                swCambioDate = true;
            }

            if (ItemCorrente.DataFine < DettaglioCorrente.DataPartenza || ItemCorrente.DataFine == DateTime.MinValue)
            {
                if (ItemCorrente.DataFine != DateTime.MinValue)
                    if (System.Windows.MessageBox.Show("Data partenza successiva a fine prenotazione! Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No) return false;
                ItemCorrente.DataFine = DettaglioCorrente.DataPartenza;
                swCambioDate = true;
            }
            // Durata is recomputed only when a booking date changed.
            if (swCambioDate) ItemCorrente.Durata = ItemCorrente.DataFine.Subtract(ItemCorrente.DataInizio).Days;

            //faccio controlli di congruenza con l'inserimento delle risorse
            if (!swConfronto && !ControlliDettaglio()) return false;
            // Totals are computed after ControlliDettaglio, which is skipped when swConfronto is
            // set, so TotaleCamere and TotaleOspiti count only the rooms it kept.
            CalcolaTotaliTipologie(DettaglioCorrente);

            // State "EA" and partial mode skip both prompts below.
            if (ItemCorrente.Stato != "EA" && !swcontrolliparziali)
            {
                if (DettaglioCorrente.TotaleCamere == 0)
                {
                    if (System.Windows.MessageBox.Show("Manca impegno camere! Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No) return false;
                }

                // Asks only when this stay has fewer guests than components and the booking total
                // differs from the component count summed over all stays.
                if (DettaglioCorrente.TotaleOspiti < DettaglioCorrente.ListaComponenti.Count() && ItemCorrente.TotaleOspiti != ItemCorrente.ListaDettaglio.Sum(x => x.ListaComponenti.Count()))
                {
                    if (System.Windows.MessageBox.Show("Esubero componenti! Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No) return false;
                }
            }

            // Stays are matched by CodiceHash, so an edited clone replaces bridator original in place
            // and keeps the list order. An unmatched stay is appended.
            var dettaglioesistente = ItemCorrente.ListaDettaglio.FirstOrDefault(x => x.CodiceHash == DettaglioCorrente.CodiceHash);

            if (dettaglioesistente != null)
            {
                int id = ItemCorrente.ListaDettaglio.IndexOf(dettaglioesistente);
                ItemCorrente.ListaDettaglio[id] = DettaglioCorrente.Clone() as Prenotazioni.Model.Prenotazionidettaglio;
            }
            else ItemCorrente.ListaDettaglio.Add(DettaglioCorrente.Clone() as Prenotazioni.Model.Prenotazionidettaglio);


            // Marks the booking as changed after the stay list is updated.
            ItemCorrente.swModificato = true;

            return true;
        }

        /// <summary>
        /// Rooms wholly outside the stay are gathered for deletion; the others are clamped to the
        /// stay and checked with ControlloRisorsa unless the booking state is "CA". Example: stay
        /// 10th–14th, room 8th–12th keeps the 12th and gets a null start; room 14th–16th is
        /// deleted. A failed check returns false at once, before any deletion.
        /// </summary>
        private bool ControlliDettaglio()
        {
            //faccio controlli di congruenza prima di inserire il dettaglio nella lista 
            //1- controllo le date di arrivo e partenza delle risorse e se non sono corrette presento una lista di camere da sistemare 
            var cameredacancellare = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();

            foreach (Prenotazioni.Model.Prenotazionirisorse item in DettaglioCorrente.ListaCamere)
            {
                bool swok = true;
                // A null date makes the lifted comparison false, so an open start or end never
                // marks a room for deletion on its own.
                if (item.DataInizio >= DettaglioCorrente.DataPartenza || item.DataFine < DettaglioCorrente.DataArrivo)
                {
                    cameredacancellare.Add(item);
                    swok = false;
                }

                if (swok)
                {
                    //2- 3 - 4 prendo il giorno precedente e controllo la congruenza delle risorse 
                    if (item.DataInizio < DettaglioCorrente.DataArrivo) item.DataInizio = DettaglioCorrente.DataArrivo;
                    // A start equal to the arrival is stored as null, so null means "from
                    // arrival". A room that starts inside the stay keeps bridator own date.
                    if (item.DataInizio == DettaglioCorrente.DataArrivo) item.DataInizio = null;
                    // End dates mirror the start rule: past departure is cut back to departure,
                    // then an end equal to departure is stored as null.
                    if (item.DataFine > DettaglioCorrente.DataPartenza) item.DataFine = DettaglioCorrente.DataPartenza;
                    if (item.DataFine == DettaglioCorrente.DataPartenza) item.DataFine = null;

                    if (ItemCorrente.Stato != "CA")
                    {
                        if (!ControlloRisorsa(item.IdRisorsa, item.DataInizio, item.DataFine, false, null, item.swNuovoArrivo))
                            return false;
                    }
                }
            }

            //cancello le camere che hanno date incongruenti 
            if (cameredacancellare.Count() != 0)
            {
                // Deletion waits until the loop ends, because removing from ListaCamere while
                // enumerating it would break the foreach.
                CancellaCameraComponenti(cameredacancellare);
            }

            return true;
        }

        /// <summary>
        /// Detaches deleted rooms from every guest, matching by CodiceHash. A guest who loses the
        /// arrival room takes the first room change as the new one. Afterwards only guests that
        /// still have an arrival room or a surname stay in ListaComponenti, and the rooms leave
        /// ListaCamere.
        /// </summary>
        private void CancellaCameraComponenti(ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> listacancellate)
        {
            foreach (var itemc in DettaglioCorrente.ListaComponenti)
            {
                foreach (var rc in listacancellate)
                {
                    // Only the first change pointing at each deleted room is removed from a guest.
                    var cambiodistrutto = itemc.ListaCambi.FirstOrDefault(x => x.Risorsa.CodiceHash == rc.CodiceHash);
                    if (cambiodistrutto != null) itemc.ListaCambi.Remove(cambiodistrutto);
                }
                if (itemc.IstanzaCameraArrivo != null)
                {
                    if (listacancellate.FirstOrDefault(x => x.CodiceHash == itemc.IstanzaCameraArrivo.Risorsa.CodiceHash) != null)
                    {
                        itemc.IstanzaCameraArrivo = null;
                        itemc.CameraArrivo = null;

                        //in presenza di un cambio sposto il primo in alto 
                        //per velocizzare il piazzamento dei componenti nelle camere 
                        if (itemc.ListaCambi.Count() != 0)
                        {
                            // The promoted change is removed from ListaCambi so it is not counted
                            // both as arrival and as change.
                            itemc.IstanzaCameraArrivo = itemc.ListaCambi[0];
                            itemc.CameraArrivo = itemc.ListaCambi[0].Risorsa;
                            itemc.ListaCambi.Remove(itemc.IstanzaCameraArrivo);
                        }
                    }
                }
            }
            //cancello le camere che hanno date incongruenti dalla lista del dettaglio 
            DettaglioCorrente.ListaComponenti = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>(DettaglioCorrente.ListaComponenti.Where(x => x.IstanzaCameraArrivo != null || (x.Anagrafica != null && !string.IsNullOrEmpty(x.Anagrafica.Cognome))));

            foreach (var item in listacancellate)
            {
                DettaglioCorrente.ListaCamere.Remove(item);
            }

        }

        /// <summary>
        /// Refused when any guest has a non-null swPresente. Otherwise the stay is removed from the
        /// booking by CodiceHash, and a stay never saved to the list just closes.
        /// </summary>
        internal void CancellaDettaglio()
        {
            bool swok = false;
            foreach (var item in DettaglioCorrente.ListaComponenti) if (item.swPresente != null) swok = true;
            if (swok)
            {
                System.Windows.MessageBox.Show("Impossibile cancellare questo dettaglio!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            var dettaglioesistente = ItemCorrente.ListaDettaglio.FirstOrDefault(x => x.CodiceHash == DettaglioCorrente.CodiceHash);
            if (dettaglioesistente != null)
            {
                ItemCorrente.ListaDettaglio.Remove(dettaglioesistente);
                ItemCorrente.swModificato = true;
            }

            // The panel is marked closed and totals recomputed before returning to the management
            // page.
            swDettaglioAperto = false;
            CalcolaTotaliTipologie(DettaglioCorrente);
            RivediPageGestione();
        }

        /// <summary>
        /// Edits run on a clone; ItemCorrente changes only when AggiornaDettaglio writes it back.
        /// </summary>
        internal void ModificaDettaglio(Prenotazioni.Model.Prenotazionidettaglio prenotazionidettaglio)
        {
            // Handlers are detached from the previous stay before it is replaced, so bridator
            // type-change event cannot reprice the new one.
            if (DettaglioCorrente != null) RimuoviEventi();
            DettaglioCorrente = prenotazionidettaglio.Clone() as Prenotazioni.Model.Prenotazionidettaglio;
            // Only the clone's event is attached, so a change of type on it calls the repricing
            // handler below.
            if (DettaglioCorrente != null) DettaglioCorrente.CambioTipologiaContrattualeEvent += DettaglioCorrente_CambioTipologiaContrattualeEvent;
            // Sale types are loaded for the new stay before the detail page is shown.
            CaricaTipologieVendita();
            VediPageGestioneDettaglio();
        }

        /// <summary>
        /// Reprices only when both the new and the current type are set, they differ, the current
        /// one is not 0, and arrival is on or after the hotel's working date (DataLavoro).
        /// </summary>
        private void DettaglioCorrente_CambioTipologiaContrattualeEvent(int? valore)
        {

            if (valore != null && DettaglioCorrente.IdCtrHotelTipologie != null && valore != DettaglioCorrente.IdCtrHotelTipologie && DettaglioCorrente.IdCtrHotelTipologie != 0 && DettaglioCorrente.DataArrivo >= DatiGeneraliHotel.DataLavoro)
            {
                // Only charges whose service type is "A" are repriced, and only if the user does
                // not answer No.
                if (DettaglioCorrente.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A").Count() != 0)
                {
                    if (System.Windows.MessageBox.Show("Cambio i prezzi degli arrangiamenti?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                    var listinocorrente = ListaListini.FirstOrDefault(x => x.Id == ItemCorrente.IdCtrHotel);
                    if (listinocorrente != null)
                    {
                        var tiporisorsalistino = IndividuaTipologiaListino();
                        if (tiporisorsalistino != null)
                        {
                            foreach (var item in DettaglioCorrente.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A"))
                            {
                                // Each charge is priced from the first ListaDate row whose start
                                // is on or before that charge's own date, so charges of one stay
                                // can use different periods.
                                var currentdate = listinocorrente.ListaDate.Where(x => x.DataInizio <= item.DataInizio).FirstOrDefault();
                                // A charge with no matching row keeps its old value.
                                if (currentdate != null) item.Valore = LeggiPrezzo(ListaListini.First(x => x.Id == ItemCorrente.IdCtrHotel), currentdate, tiporisorsalistino, item.Servizio);
                            }
                        }
                    }
                }
            }
        }

        public void RimuoviEventi()
        {
            // With no open stay there is nothing to detach; otherwise the stay removes its own
            // handlers.
            if (DettaglioCorrente == null) return;
            DettaglioCorrente.RimuoviEventi();
        }
    }
}
