/*
 * Reads and sends booking data for the hotel's configured channel manager, using the configured
 * type string to pick which service-specific method runs. Each public entry point first reloads
 * the structure's configuration into Parametri and sets the token from the hotel code. The
 * receive, availability, price, room type and agency calls then branch on Parametri.Tipo, and an
 * unknown type falls through the switch and does nothing. The shared Resoconto string collects the
 * report text for the user or the scheduler, and swscheduler decides whether problems are shown in
 * message boxes or only written to that report.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Log = Libreria.Log;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using LibreriaHotel;
using ChannelManager.DataAccess;
using ChannelManager.Model;
using System.IO;
using ChannelManager.Resource;
using System.Xml.Schema;
using Libreria.Comunicazioni;
using static Libreria.FunzioniNumeriche;
using System.Windows.Input;
using static Libreria.InfoPage;
using CM = ChannelManager;
using DataGrid = Controlli.DataGrid;
using Microsoft.Win32;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Prepares default receive parameters before the receive page is shown, so the page opens
        /// with a date range and both filters already filled in; EseguiRicezione later reads these
        /// same Parametriricezione values.
        /// </summary>
        private void RichiamoRicezione()
        {
            Parametriricezione = new Parametriricezione();
            // The configuration is reloaded for the current structure each time, so a type changed
            // since the last call is picked up here.
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            ImpostaToken(Parametri.CodiceHotel);
            // Every type except SolTourism gets a default range from January 1 of the working
            // date's year up to today; the ParityRate and WuBook checks below then override part
            // of it.
            if (Parametri.Tipo != "SolTourism")
            {
                Parametriricezione.DataInizio = new DateTime(DatiGeneraliHotel.DataLavoro.Year, 1, 1);
                Parametriricezione.DataFine = DateTime.Today;
            }

            // ParityRate runs with no date range at all, which matches EseguiRicezione skipping
            // the period check for this type.
            if (Parametri.Tipo == "ParityRate")
            {
                Parametriricezione.DataInizio = null;
                Parametriricezione.DataFine = null;
            }
            // WuBook keeps today as the end of the range set above and only moves the start to a
            // fixed earlier day.
            if (Parametri.Tipo == "WuBook")
            {
                Parametriricezione.DataInizio = new DateTime(2018, 4, 9);
            }
            // Both "new" and "cancelled" start switched on so that the filter check in
            // EseguiRicezione passes unless the user clears both.
            Parametriricezione.swNuove = true;
            Parametriricezione.swCancellate = true;

            // Opens the receive page bound to this view model and hides the main panel behind it.
            VediPage<UCChannelManagerRicezione>(ListaUC, this);
            Pannello.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Runs one interactive or scheduler-driven receive for the current structure: it checks
        /// the period and filters, clears old files from the telematics folder, then calls the
        /// receive method for the configured type and closes the report with an end marker.
        /// </summary>
        public void EseguiRicezione()
        {
            // The receive methods can set swnuoveoperazioni, so it is cleared first; otherwise a
            // result from an earlier run would carry over.
            swnuoveoperazioni = false;
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            ImpostaToken(Parametri.CodiceHotel);

            // In scheduler mode SolTourism ignores any range left over from a previous call and
            // runs without dates.
            if (parametri.Tipo == "SolTourism" && swscheduler)
            {
                Parametriricezione.DataInizio = null;
                Parametriricezione.DataFine = null;
            }

            // The period check applies only to types that need dates. For example, a start after
            // the end, or either value null or zero, stops the run here, and the message box
            // appears only outside scheduler mode.
            if (Parametri.Tipo != "SolTourism" && Parametri.Tipo != "ParityRate" && Parametri.Tipo != "WuBook"
                && Parametri.Tipo!= "BookingExpert")
            {
                if ((Parametriricezione.DataInizio.IsNullOrZero() || Parametriricezione.DataFine.IsNullOrZero())
                    || Parametriricezione.DataFine < Parametriricezione.DataInizio)
                {
                    if (!swscheduler)
                        MessageBox.Show("Periodo non valido!", InfoGlobali.TitoloMessaggio,
                       MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
            }
            // At least one of the "new" or "cancelled" flags must be set, unless a single
            // reservation id is given, which is enough on its own.
            if ((!Parametriricezione.swNuove && !Parametriricezione.swCancellate) && string.IsNullOrEmpty(Parametriricezione.IdPrenotazione))
            {
                MessageBox.Show("Filtri non validi!", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // pulisco cartella telematici
            Resoconto = string.Empty;
            // The wait cursor is a UI-only step and is skipped when the scheduler is running.
            if (!swscheduler)
                Mouse.OverrideCursor = Cursors.Wait;
            // Any file in the telematics folder whose last access is more than five days old is
            // deleted before the download; a file that cannot be deleted is left in place and the
            // run carries on.
            string[] files = Directory.GetFiles(PercorsoTelematici);
            foreach (string file in files)
            {
                FileInfo fi = new FileInfo(file);
                if (fi.LastAccessTime < DateTime.Now.AddDays(-5))
                {
                    try
                    {
                        fi.Delete();
                    }
                    catch (Exception)
                    {
                    }
                }
            }
            // fine pulizia

            switch (Parametri.Tipo)
            {
                // Calls the receive method for the configured type; CS uses a combined
                // send-and-receive call instead of a receive-only one.
                case "Hermes":
                    RicezionePrenotazioneHermes();
                    break;
                case "SimpleBooking":
                    RicezionePrenotazioniSimpleBooking();
                    break;
                case "SolTourism":
                    RicezionePrenotazioniSolTourism();
                    break;
                case "RateTiger":
                    RicezionePrenotazioniRateTiger();
                    break;
                case "VerticalBooking":
                    RicezionePrenotazioniVerticalBooking();
                    break;
                case "ParityRate":
                    RicezionePrenotazioneParityRate();
                    break;
                case "WuBook":
                    RicezionePrenotazioneWuBook();
                    break;
                case "HotelBB":
                    RicezionePrenotazioniHotelBB();
                    break;
                case "HotelManagement":
                    RicezionePrenotazioneHotelManagement();
                    break;
                case "OctoRate":
                    RicezionePrenotazioneOctorate();
                    break;
                case "CS":
                    InviaRiceviDatiCS();
                    break;
                case "BookingExpert":
                    RicezionePrenotazioneBookingExpert();
                    break;
                case "SiteMinder":
                    RicezionePrenotazioniSiteMinder();
                    break;
                case "Sysdat":
                    RicezionePrenotazioniSysdat();
                    break;
            }
            // The end marker is appended after the type-specific output, so the report always
            // finishes with it once the checks above have passed.
            Resoconto += "--> Fine ricezione <--";
            if (!swscheduler)
                Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Runs an unattended receive for every accommodation structure in turn, setting up the
        /// dates itself instead of taking them from the page, and then raises notices for new
        /// operations.
        /// </summary>
        public void EseguiRicezioneScheduler()
        {
            // A receive that started less than five minutes ago blocks this one. The new start
            // time is stored before any work begins, so a second trigger that arrives while this
            // run is still going also stops here.
            DateTime data = provider.GetUltimoscarico();
            if (DateTime.Now.Subtract(data).TotalMinutes < 5)
            {
                // non eseguire se lo scarico è stato fatto da meno di 5 minuti
                Resoconto += "Scarico precedente avvenuto meno di 5 minuti prima";
                return;
            }
            // Saving the timestamp here, before any structure is processed, means even a run that
            // fails partway counts as the latest download.
            provider.SetUltimoscarico(DateTime.Now);
            // The new-operations flag is cleared only once, before the loop, not for each
            // structure, so once any structure sets it, it stays set for the remaining structures
            // in this run.
            swnuoveoperazioni = false;
            swscheduler = true;
            // The full structure list is loaded once so that each id returned below can be matched
            // to its description without another query.
            ListaStrutture = provider.CaricaStrutture();
            List<Tabelle> idlist = provider.getIdStruttureRicettive();
            foreach (Tabelle item in idlist)
            {
                // Under one specific license code, structure 2 is left out of the scheduled
                // download.
                if (InfoGlobali.LicenzaUso == "951" && item.Id == 2)
                    continue;
                // StrutturaCorrente is reassigned on each pass because the receive methods and the
                // token setup work on the current structure.
                StrutturaCorrente = listastrutture.FirstOrDefault(x => x.Id == item.Id);
                Resoconto += "Avvio scarico prenotazioni " + StrutturaCorrente.Descrizione;
                Parametri = provider.CaricaDatiConfigurazione(item.Id);
                // A structure whose hotel code, type, user and password are all empty has no
                // channel manager set up and is skipped; one with only some of these fields filled
                // in is still processed.
                if (string.IsNullOrEmpty(Parametri.CodiceHotel) && string.IsNullOrEmpty(parametri.Tipo) &&
                    string.IsNullOrEmpty(parametri.Utente) && string.IsNullOrEmpty(Parametri.Password))
                {
                    continue;
                }
                // The token is set again for each structure because each one has its own hotel
                // code.
                ImpostaToken(Parametri.CodiceHotel);

                // Since swscheduler was just set to true, this branch in practice applies to
                // SolTourism, BookingExpert and WuBook, and clears both dates for all three.
                if (((parametri.Tipo == "SolTourism") || (parametri.Tipo == "BookingExpert")) || (parametri.Tipo == "WuBook") && swscheduler)
                {
                    Parametriricezione.DataInizio = null;
                    Parametriricezione.DataFine = null;
                }

                // Hermes and SimpleBooking take a window from now to two days ahead.
                if (parametri.Tipo == "Hermes" || parametri.Tipo == "SimpleBooking")
                {
                    Parametriricezione.DataInizio = DateTime.Now;
                    Parametriricezione.DataFine = DateTime.Now.AddDays(2);
                    // Before 3 a.m. the window moves back a day. For example, at 01:30 the range
                    // runs from 01:30 the previous day to 01:30 the next day, so bookings from
                    // late the day before are still picked up.
                    if (DateTime.Now.Hour < 3)
                    {
                        parametriricezione.DataInizio = DateTime.Now.AddDays(-1);
                        Parametriricezione.DataFine = DateTime.Now.AddDays(1);
                    }
                }
                // A bad period or bad filters return from the whole method, so the structures
                // still left in the list are not processed during this run.
                if (Parametri.Tipo != "SolTourism" && Parametri.Tipo != "ParityRate" && Parametri.Tipo != "WuBook"
                    && Parametri.Tipo != "BookingExpert")
                {
                    if ((Parametriricezione.DataInizio.IsNullOrZero() || Parametriricezione.DataFine.IsNullOrZero())
                    || Parametriricezione.DataFine < Parametriricezione.DataInizio)
                    {
                        Resoconto = "Periodo non valido!";
                        return;
                    }
                }
                // The filter flags are not reset inside this method, so they keep whatever value
                // the last interactive setup or the receive methods left in Parametriricezione.
                if ((!Parametriricezione.swNuove && !Parametriricezione.swCancellate)
                    && string.IsNullOrEmpty(Parametriricezione.IdPrenotazione))
                {
                    Resoconto = "Filtri non validi!";
                    return;
                }

                // pulisco cartella telematici
                Resoconto = string.Empty;
                // The same five-day cleanup as in the interactive receive runs again for each
                // structure, but here the deletes are not wrapped in a try block.
                string[] files = Directory.GetFiles(PercorsoTelematici);
                foreach (string file in files)
                {
                    FileInfo fi = new FileInfo(file);
                    if (fi.LastAccessTime < DateTime.Now.AddDays(-5))
                        fi.Delete();
                }
                // fine pulizia

                switch (Parametri.Tipo)
                {
                    // Uses the same type-to-method dispatch as EseguiRicezione, so a new channel
                    // manager type has to be added to both switches.
                    case "Hermes":
                        RicezionePrenotazioneHermes();
                        break;
                    case "SimpleBooking":
                        RicezionePrenotazioniSimpleBooking();
                        break;
                    case "SolTourism":
                        RicezionePrenotazioniSolTourism();
                        break;
                    case "RateTiger":
                        RicezionePrenotazioniRateTiger();
                        break;
                    case "VerticalBooking":
                        RicezionePrenotazioniVerticalBooking();
                        break;
                    case "ParityRate":
                        RicezionePrenotazioneParityRate();
                        break;
                    case "WuBook":
                        RicezionePrenotazioneWuBook();
                        break;
                    case "HotelBB":
                        RicezionePrenotazioniHotelBB();
                        break;
                    case "HotelManagement":
                        RicezionePrenotazioneHotelManagement();
                        break;
                    case "OctoRate":
                        RicezionePrenotazioneOctorate();
                        break;
                    case "CS":
                        InviaRiceviDatiCS();
                        break;
                    case "BookingExpert":
                        RicezionePrenotazioneBookingExpert();
                        break;
                    case "SiteMinder":
                        RicezionePrenotazioniSiteMinder();
                        break;
                    case "Sysdat":
                        RicezionePrenotazioniSysdat();
                        break;
                }
                Resoconto += "--> Fine ricezione <--";
                // A "new channel communications" notice is created when operations were received,
                // except for Hermes and under two specific license codes.
                if (swnuoveoperazioni && Parametri.Tipo != "Hermes"&& InfoGlobali.LicenzaUso!="84")
                    if(InfoGlobali.LicenzaUso != "787")
                        Comunicazioni.CreaComunicazione("CM", "Channel Manager", "Nuove comunicazioni Channel", true, "C");
                if (Parametri.Tipo == "WuBook")
                {
                    // For WuBook, the first report line that starts with "Attenzione" is sent as
                    // bridator own notice.
                    if (Resoconto.Contains("Attenzione"))
                    {
                        // The report is split on Environment.NewLine so that the first line
                        // starting with "Attenzione" can be picked out as the body of a separate
                        // notice.
                        string[] lineeres = resoconto.Split(new[] { Environment.NewLine },
                         StringSplitOptions.None);
                        Comunicazioni.CreaComunicazione("CM", "Richiesta Attenzione Channel Manager",
                            lineeres.FirstOrDefault(x => x.StartsWith("Attenzione")), true, "C");
                    }
                }
            }
        }
        
        /// <summary>
        /// Sends one availability item for the configured type; most services take a collection, so
        /// the item is wrapped in a one-element ObservableCollection before it is passed on.
        /// </summary>
        internal void EseguiAggiornamentoDisponibilita(Disponibilita dispon)
        {
            switch (Parametri.Tipo)
            {
                case "Hermes":
                    TrasmettiDisponibilitaHermes(dispon);
                    break;
                case "SimpleBooking":
                    TrasmettiDisponibilitaSimpleBooking(dispon);
                    break;
                case "SolTourism":
                    // SolTourism returns a message string, and the message is shown only when it
                    // is not empty.
                    string messaggio = TrasmettiDisponibilitaSolTourism(dispon);
                    if (!string.IsNullOrEmpty(messaggio))
                        MessageBox.Show(messaggio);
                    break;
                case "RateTiger":
                    // trasmetto anche le regole
                    if (dispon.MinimumStay != null || dispon.StopSell != null || dispon.ClosedToArrival!=null
                        || dispon.ClosedToDeparture != null)
                    {
                        // The rule prompt appears only when at least one of minimum stay, stop
                        // sell, closed to arrival or closed to departure is set. Answering No
                        // sends availability and then the rules; answering Yes sends only the
                        // rules.
                        MessageBoxResult result = MessageBox.Show("Trasmetto solo booking rules?", InfoGlobali.TitoloMessaggio,
                                       MessageBoxButton.YesNo);
                        if (result == MessageBoxResult.No)
                        {
                            if(TrasmettiDisponibilitaRateTiger(dispon))
                                MessageBox.Show("Aggiornamento disponibilità effettuato con successo");
                        }
                        if(TrasmettiBookingRulesRateTiger(dispon))
                            MessageBox.Show("Aggiornamento regole effettuato con successo");
                    }
                    else
                        if (TrasmettiDisponibilitaRateTiger(dispon))
                        MessageBox.Show("Aggiornamento disponibilità effettuato con successo");
                    break;
                case "VerticalBooking":
                    // trasmetto anche le regole
                    if (dispon.MinimumStay != null || dispon.StopSell != null || dispon.ClosedToArrival!=null || dispon.ClosedToDeparture != null)
                    {
                        // Works the same way as RateTiger, except that the VerticalBooking
                        // availability call returns a nullable bool, so a null result counts as a
                        // failure.
                        MessageBoxResult result = MessageBox.Show("Trasmetto solo booking rules?", InfoGlobali.TitoloMessaggio,
                               MessageBoxButton.YesNo);
                        if (result == MessageBoxResult.No)
                        {
                            if (TrasmettiDisponibilitaVerticalBooking(dispon).GetValueOrDefault())
                                MessageBox.Show("Aggiornamento disponibilità effettuato con successo");
                        }
                        if (TrasmettiBookingRulesVerticalBooking(dispon))
                            MessageBox.Show("Aggiornamento regole effettuato con successo");
                    }
                    else
                        if (TrasmettiDisponibilitaVerticalBooking(dispon).GetValueOrDefault())
                        MessageBox.Show("Aggiornamento disponibilità effettuato con successo");
                    break;
                case "WuBook":
                    TrasmettiDisponibilitaWuBook(new ObservableCollection<Disponibilita> { dispon });
                    break;
                case "HotelBB":
                    TrasmettiDisponibilitaHotelBB(new ObservableCollection<Disponibilita> { dispon }, null);
                    break;
                // HotelManagement has no availability send and is intentionally a no-op in every
                // update switch.
                case "HotelManagement":
                    break;
                case "OctoRate":
                    TrasmettiDisponibilitaOctorate(new ObservableCollection<Disponibilita> { dispon });
                    break;
                case "BookingExpert":
                    TrasmettiDisponibilitaBookingExpert(new ObservableCollection<Disponibilita> { dispon });
                    break;
                case "Sysdat":
                    TrasmettiDisponibilitaSysdat(new ObservableCollection<Disponibilita> { dispon });
                    break;
            }
        }
        /// <summary>
        /// Sends in 30-day chunks: a 90-day span becomes the first 30 days plus a recursive call
        /// starting the day after. Each chunk works on a clone, so dispon keeps bridator full end date.
        /// </summary>
        private void trasmettiDisponVerticalBooking(Disponibilita dispon, DateTime date)
        {
            // Both the start and end are overwritten on every call, including each recursive one,
            // so the chunking always runs toward the same fixed end date.
            dispon.Data = date;
            dispon.DataFine = new DateTime(2018,03,31);
            // Starting on day D, the first chunk covers D through D+30, and the recursive call
            // starts again at D+31; a span of 30 days or less is sent directly in one call.
            if (dispon.Data.AddDays(30) < dispon.DataFine)
            {
                DateTime datafineipotetica = dispon.Data.AddDays(30);
                // The clone carries the chunk's end date, so changing it does not alter dispon
                // itself.
                Disponibilita dataux = dispon.Clone() as Disponibilita;
                dataux.DataFine = datafineipotetica;
                TrasmettiDisponibilitaVerticalBooking(dataux);
                // The clone is reused for the rest of the span: its end is reset and its start
                // moves to the day after the chunk that was just sent.
                dataux.DataFine = dispon.DataFine;
                dataux.Data = datafineipotetica.AddDays(1);
                trasmettiDisponVerticalBooking(dataux, dataux.Data);
            }
            else
                TrasmettiDisponibilitaVerticalBooking(dispon);
        }
        /// <summary>
        /// Sends a batch of availability rows, with some types sending day by day and others
        /// receiving the whole collection at once.
        /// </summary>
        internal void EseguiAggiornamentoDisponibilita(ObservableCollection<Disponibilita> listadispon)
        {
            switch (Parametri.Tipo)
            {
                case "Hermes":
                    // For Hermes the list is converted first and each item is sent on its own; the
                    // first failure shows the date it failed on and stops the loop, so later dates
                    // are not sent.
                    foreach (Disponibilita dispon in ConvertiListaDisponibilita(listadispon))
                    {
                        if (!TrasmettiDisponibilitaHermes(dispon, false))
                        {
                            MessageBox.Show("Invio interrotto in data " + dispon.Data.ToString("dd/MM/yyyy"));
                            break;
                        }
                    }
                    break;
                case "SimpleBooking":
                    TrasmettiDisponibilitaSimpleBooking(listadispon);
                    break;
                case "SiteMinder":
                    TrasmettiDisponibilitaSiteMinder(listadispon);
                    break;
                case "SolTourism":
                    TrasmettiDisponibilitaSolTourism(listadispon);
                    break;
                case "RateTiger":
                    // RateTiger receives grouped date ranges rather than single days; see
                    // RaggruppaListaDisponibilita.
                    ObservableCollection<Disponibilita> listariadattata = RaggruppaListaDisponibilita(listadispon);
                    TrasmettiDisponibilitaRateTiger(listariadattata);
                    break;
                case "WuBook":
                    TrasmettiDisponibilitaWuBook(listadispon);
                    break;
                case "HotelManagement":
                    break;
                case "OctoRate":
                    TrasmettiDisponibilitaOctorate(listadispon);
                    break;
                case "HotelBB":
                    TrasmettiDisponibilitaHotelBB(listadispon, null);
                    break;
                case "BookingExpert":
                    TrasmettiDisponibilitaBookingExpert(listadispon);
                    break;
                case "ParityRate":
                    // The result is shown to the user only in interactive mode; the scheduler does
                    // not report ParityRate success or failure.
                    bool risultatotrasmissione = TrasmettiDisponibilitaParityRate(listadispon);
                    if (!swscheduler)
                    {
                        if (risultatotrasmissione)
                        {
                            MessageBox.Show("Aggiornamento disponibilità effettuato con successo");
                        }
                        else
                        {
                            MessageBox.Show("Errore durante l'aggiornamento disponibilità");
                        }
                    }
                    break;
                case "VerticalBooking":
                    foreach (Disponibilita dispon in ConvertiListaDisponibilita(listadispon))
                    {
                        // Under one specific license code, room types 36 and 39 are sent only for
                        // structure 1, and all other room types are sent only for structure 2.
                        if (InfoGlobali.LicenzaUso == "1016")
                        {
                            if (StrutturaCorrente.Id == 1 && dispon.IdTipologieRisorse != 36 && dispon.IdTipologieRisorse != 39)
                                continue;
                            if (StrutturaCorrente.Id == 2 && (dispon.IdTipologieRisorse == 36 || dispon.IdTipologieRisorse == 39))
                                continue;
                        }
                        // Only an explicit false counts as a failure here; in interactive mode it
                        // shows an error and goes on with the next day, while the scheduler logs
                        // it and stops the loop.
                        if (TrasmettiDisponibilitaVerticalBooking(dispon) == false)
                        {
                            if(!swscheduler)
                                MessageBox.Show("Errore durante l'aggiornamento disponibilità");
                            else
                            {
                                Resoconto += "Errore durante l'aggiornamento disponibilità";
                                break;
                            }
                        }
                    }
                    break;

                case "Sysdat":
                    bool esitotrasmissione = TrasmettiDisponibilitaSysdat(listadispon);
                    break;
            }
        }

        /// <summary>
        /// Merges daily availability into ranges. For example, type A with 3 rooms left on days 1,
        /// 2 and 3 and 2 rooms left on day 4 becomes two items: day 1 to day 3, and day 4 alone.
        /// </summary>
        private ObservableCollection<Disponibilita> RaggruppaListaDisponibilita(ObservableCollection<Disponibilita> listadispon)
        {
            ObservableCollection<Disponibilita> listadisponibilitadistinct = new ObservableCollection<Disponibilita>();
            ObservableCollection<Disponibilita> listariadattata = new ObservableCollection<Disponibilita>();
            // These starting values are what the first item is compared against, so it opens a new
            // range.
            int resui = 9999;
            DateTime dataux = DateTime.MinValue;
            string tipoui = string.Empty;
            var disp = new Disponibilita();
            // rimuovo eventuali doppioni di tipologia x data
            foreach (Disponibilita dispon in listadispon)
            {
                // Only the first row for each pair of date and room type is kept, and any later
                // duplicates are dropped.
                Disponibilita x = listadisponibilitadistinct.FirstOrDefault(i => i.Data == dispon.Data && i.CodiceTipologia == dispon.CodiceTipologia);
                if (x == null)
                    listadisponibilitadistinct.Add(dispon);
            }
            // fine doppioni
            foreach (Disponibilita dispon in listadisponibilitadistinct.OrderBy(x => x.CodiceTipologia).ThenBy(x => x.Data))
            {
                // A change of room type or of rooms left starts a new range, and the item itself
                // becomes the range's head; its DataFine is set on the original object passed in,
                // not on a copy.
                if (tipoui != dispon.CodiceTipologia || resui != dispon.Residue.ToInt())
                {
                    listariadattata.Add(dispon);
                    disp = dispon;
                    disp.DataFine = dispon.Data;
                    tipoui = dispon.CodiceTipologia;
                    resui = dispon.Residue.ToInt();
                }
                else
                {
                    // With the same type and rooms left, a missing day also starts a new range.
                    // For example, days 1, 2 and 4 give the ranges 1–2 and 4–4.
                    if (dispon.Data.AddDays(-1) != disp.DataFine)
                    {
                        listariadattata.Add(dispon);
                        disp = dispon;
                        disp.DataFine = dispon.Data;
                        tipoui = dispon.CodiceTipologia;
                        resui = dispon.Residue.ToInt();
                    }
                    else
                    {
                        // Extends the current range by one day. The item itself is left out of the
                        // result because the range already covers bridator date.
                        disp.DataFine = dispon.Data;
                    }
                }
            }
            // The published count of each range head is set to its rooms-left value before the
            // list is returned.
            foreach (Disponibilita d in listariadattata)
                d.Pubblicate = d.Residue;
            return listariadattata;
        }
        /// <summary>
        /// Sends prices for the configured type. The report is cleared first, and the wait cursor
        /// stays on during the send; only VerticalBooking and HotelBB show a success message.
        /// </summary>
        internal void EseguiAggiornamentoPrezzi()
        {
            Resoconto = string.Empty;
            Mouse.OverrideCursor = Cursors.Wait;
            switch (Parametri.Tipo)
            {
                case "Hermes":
                    TrasmettiPrezziHermes();
                    break;
                case "SimpleBooking":
                    TrasmettiPrezziSimpleBooking();
                    break;
                case "SolTourism":
                    TrasmettiPrezziSolTourism();
                    break;
                case "RateTiger":
                    TrasmettiPrezziRateTiger();
                    break;
                case "VerticalBooking":
                    if (TrasmettiPrezziVerticalBooking())
                        MessageBox.Show("Aggiornamento tariffe effettuato con successo");
                    break;
                case "HotelManagement":
                    break;
                case "OctoRate":
                    TrasmettiPrezziOctoRate();
                    break;
                case "HotelBB":
                    if (TrasmettiPrezziHotelBB())
                        MessageBox.Show("Aggiornamento tariffe effettuato con successo");
                    break;
            }
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Asks the service for its room types. SimpleBooking, RateTiger and VerticalBooking have
        /// no such request and only get the end marker.
        /// </summary>
        internal void RichiediTipologie()
        {
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            ImpostaToken(Parametri.CodiceHotel);
            switch (Parametri.Tipo)
            {
                case "SimpleBooking":
                case "RateTiger":
                case "VerticalBooking":
                    break;
                case "Hermes":
                    RichiediTipologieHermes();
                    break;
                case "SolTourism":
                    RichiediTipologieSolTourism();
                    break;
                case "ParityRate":
                    RichiediTipologieParityRate();
                    break;
                case "WuBook":
                    RichiediTipologieWuBooK();
                    break;
                case "HotelBB":
                    RichiediTipologieHotelsBB();
                    break;
                case "HotelManagement":
                    RichiediTipologieHotelManagement();
                    break;
                case "OctoRate":
                    RichiediTipologieOctoRate();
                    break;
                case "BookingExpert":
                    RichiediTipologieBookingExpert();
                    break;
                case "SiteMinder":
                    RichiediTipologieSiteMinder();
                    break;
                case "Sysdat":
                    RichiediTipologieSysdat();
                    break;
            }
            Resoconto += "--> Fine ricezione <--";
            // This only resets the cursor to the arrow; nothing in this method sets the wait
            // cursor.
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Requests agencies; ParityRate is the only type here that actually calls a service.
        /// </summary>
        internal void RichiediAgenzie()
        {
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            ImpostaToken(Parametri.CodiceHotel);
            switch (Parametri.Tipo)
            {
                case "SimpleBooking":
                case "RateTiger":
                case "VerticalBooking":
                case "Hermes":
                case "SolTourism":
                case "HotelManagement":
                    break;
                case "ParityRate":
                    RichiediAgenzieParityRate();
                    break;
            } 
            Resoconto += "--> Fine ricezione <--";
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        internal void EsciPageTerzoLivello()
        {
            EsciPage(ListaUC);
        }
        /// <summary>
        /// Loads the send parameters and filter lists, then opens the transmission page, reusing
        /// the configuration already loaded when there is one.
        /// </summary>
        internal void GestioneTariffe()
        {
            if (Parametri == null) Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            switch (Parametri.Tipo)
            {
                case "VerticalBooking":
                case "RateTiger":
                case "SiteMinder":
                    // VerticalBooking, RateTiger and SiteMinder pass 15 as an extra argument,
                    // HotelBB passes 32, and all other types use the overload without it.
                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);
                    break;
                case "HotelBB":
                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 32);
                    break;
                default:
                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id);
                    break;
            }

            // A room type is kept when it has at least one channel manager id, or at least one
            // non-empty channel manager code, out of the five slots.
            Parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie.Where(x =>
                      x.IdChannelManager != null || x.IdChannelManager1 != null || x.IdChannelManager2 != null
                      || x.IdChannelManager3 != null || x.IdChannelManager4 != null
                      || (x.CodiceChannelManager != null && x.CodiceChannelManager != string.Empty)
                      || (x.CodiceChannelManager1 != null && x.CodiceChannelManager1 != string.Empty)
                      || (x.CodiceChannelManager2 != null && x.CodiceChannelManager2 != string.Empty)
                      || (x.CodiceChannelManager3 != null && x.CodiceChannelManager3 != string.Empty)
                      || (x.CodiceChannelManager4 != null && x.CodiceChannelManager4 != string.Empty)));
            // The rate lists are shared with the configuration, not copied, so selections made on
            // the page also change Parametri.ListaListini.
            Parametriinvio.ListaListini = parametri.ListaListini;
            Parametriinvio.ListaArrangiamenti = new ObservableCollection<Servizi>
                (Parametri.ListaArrangiamenti.Where(x => x.IdChannelManager != null));
            // The availability rate list defaults to the one with the lowest channel manager id,
            // or null when there are no rate lists.
            Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
            ListaTipologieFiltro = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie);
            // A blank entry with Id 0 is put first in each filter list and selected, which
            // ListaPrezziFiltro reads as "no filter".
            ListaTipologieFiltro.Insert(0, new Tipologierisorse { Id = 0, Codice = "", Descrizione = "" });
            TipologiaFiltro = ListaTipologieFiltro[0];
            ListaArrangiamentiFiltro = new ObservableCollection<Servizi>(Parametriinvio.ListaArrangiamenti);
            ListaArrangiamentiFiltro.Insert(0, new Servizi { Id = 0, Codice = "", Descrizione = "" });
            ArrangiamentoFiltro = ListaArrangiamentiFiltro[0];
            VediPage<UCChannelManagerTrasmissione>(ListaUC, this);
        }

        /// <summary>
        /// Loads tariff dates only for the rate lists ticked on the page.
        /// </summary>
        internal void CaricaDateTariffe()
        {
            // With no rate list selected, a message is shown and the provider is not called.
            if (Parametriinvio.ListaListini.Count(x => x.Selezione == true) == 0)
            {
                MessageBox.Show("Selezionare almeno un listino da inviare");
                return;
            }
            provider.CaricaDateTariffe(Parametriinvio,
                new ObservableCollection<Ctrhotel>(Parametriinvio.ListaListini.Where(x => x.Selezione == true)));
        }

        /// <summary>
        /// Filter predicate for price rows: anything that is not a Tariffe is hidden, and a row is
        /// kept when it matches both the selected room type and the selected arrangement.
        /// </summary>
        private bool ListaPrezziFiltro(object item)
        {
            Tariffe prezzo = item as Tariffe;
            if (prezzo == null)
                return false;
            // Id 0 is the blank entry added in GestioneTariffe, so that dimension is not filtered.
            if (TipologiaFiltro.Id != 0)
            {
                if (prezzo.IdTipologieRisorse != TipologiaFiltro.Id)
                    return false;
            }
            if (ArrangiamentoFiltro.Id != 0)
            {
                if (prezzo.IdServizi != ArrangiamentoFiltro.Id)
                    return false;
            }
            return true;
        }

    }
}
