/*
 * Lets an operator, or an unattended scheduled run, maintain a channel manager's prices and room
 * availability for the current property, and clear out duplicate bookings. The price and type
 * commands share one check before calling the provider: they load the reference price list for
 * ListinoDisponibilita at DataInizio, and the requested dates must lie inside it.
 * GestioneDisponibilita must run first, because it fills Parametri, Parametriinvio and the type
 * filter that the later steps read. After that, CaricaDateDisponibilita loads the grid and
 * InviaDisponibilita pushes it. The swscheduler flag sends every message to the Resoconto text
 * instead of a dialog, and InviaDisponibilitaScheduler repeats the same load and send for each
 * changed booking.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using Libreria;
using System;
using System.Linq;
using System.Windows;
using Controlli;
using System.Windows.Controls;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows.Data;
using System.Windows.Media;
using System.Data;

namespace ChannelManager.VVModel
{
    public partial class ChannelManagerVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Returns false when any check fails, after telling the user why, and true once the
        /// provider has written the prices. The check order is reference list, then date range,
        /// then room type, then arrangement, so only the first missing item is reported.
        /// </summary>
        internal bool AggiornaPrezzi()
        {
            Ctrhotelriferimenti r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
            if (r == null) { MessageBox.Show("Manca riferimento listino!"); return false; }
            if (Parametriinvio.DataInizio.IsNullOrZero() || Parametriinvio.DataInizio < r.DataInizio || Parametriinvio.DataFine.IsNullOrZero() || Parametriinvio.DataFine > r.DataFine) { MessageBox.Show("Date fuori dal listino!"); return false; }
            if (Parametriinvio.Tipologia == null) { MessageBox.Show("Manca tipologia!"); return false; }
            if (Parametriinvio.Arrangiamento == null) { MessageBox.Show("Manca arrangiamento!"); return false; }
            provider.AggiornaPrezzi(Parametriinvio, r);
            return true;
        }

        internal void CancellaPrezzi()
        {
            // Runs the same checks as AggiornaPrezzi but returns nothing. It also asks for
            // confirmation, and only an explicit No stops the deletion.
            Ctrhotelriferimenti r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
            if (r == null) { MessageBox.Show("Manca riferimento listino!"); return; }
            if (Parametriinvio.DataInizio.IsNullOrZero() || Parametriinvio.DataInizio < r.DataInizio || Parametriinvio.DataFine.IsNullOrZero() || Parametriinvio.DataFine > r.DataFine) { MessageBox.Show("Date fuori dal listino!"); return; }
            if (Parametriinvio.Tipologia == null) { MessageBox.Show("Manca tipologia!"); return; }
            if (Parametriinvio.Arrangiamento == null) { MessageBox.Show("Manca arrangiamento!"); return; }
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) { return; }
            provider.CancellaPrezzi(Parametriinvio, r);
        }

        /// <summary>
        /// Unlike the price methods, no arrangement is required here, because the whole room type
        /// is removed from the period.
        /// </summary>
        internal void CancellaTipologia()
        {
            Ctrhotelriferimenti r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
            if (r == null) { MessageBox.Show("Manca riferimento listino!"); return; }
            if (Parametriinvio.DataInizio.IsNullOrZero() || Parametriinvio.DataInizio < r.DataInizio || Parametriinvio.DataFine.IsNullOrZero() || Parametriinvio.DataFine > r.DataFine) { MessageBox.Show("Date fuori dal listino!"); return; }
            if (Parametriinvio.Tipologia == null) { MessageBox.Show("Manca tipologia!"); return; }
            if (MessageBox.Show("Confermi l'eliminazione della tipologia dal periodo richiesto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) { return; }
            provider.CancellaTipologia(Parametriinvio, r);
        }

        internal void GestioneDisponibilita()
        {
            // Loads the property's configuration and token first, because Parametri.Tipo decides
            // which overload of CaricaDatiInvio loads the send data.
            Parametri = provider.CaricaDatiConfigurazione(StrutturaCorrente.Id);
            ImpostaToken(Parametri.CodiceHotel);
            switch (Parametri.Tipo)
            {
                case "VerticalBooking":
                case "RateTiger":
                case "SiteMinder":
                case "Sysdat":
                    // The same numeric argument is passed for all four of these channel types. The
                    // overload with no argument is used for any type not listed here.
                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 15);
                    break;
                case "HotelBB":
                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id, 32);
                    break;
                default:
                    Parametriinvio = provider.CaricaDatiInvio(StrutturaCorrente.Id);
                    break;
            }

            // Keeps only the room types mapped to the channel manager, meaning a value in any of
            // the five id slots or a non-empty string in any of the five code slots.
            Parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie.Where(x => x.IdChannelManager.HasValue || x.IdChannelManager1.HasValue || x.IdChannelManager2.HasValue || x.IdChannelManager3.HasValue || x.IdChannelManager4.HasValue || (x.CodiceChannelManager != null && x.CodiceChannelManager != string.Empty) || (x.CodiceChannelManager1 != null && x.CodiceChannelManager1 != string.Empty) || (x.CodiceChannelManager2 != null && x.CodiceChannelManager2 != string.Empty) || (x.CodiceChannelManager3 != null && x.CodiceChannelManager3 != string.Empty) || (x.CodiceChannelManager4 != null && x.CodiceChannelManager4 != string.Empty)));
            // Picks the price list with the lowest IdChannelManager. This is null when
            // ListaListini is empty, and the later CaricaRiferimento calls then dereference it.
            Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
            ListaTipologieFiltro = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie);
            // The blank entry with Id 0 is the "all types" choice, and ListaDisponibilitaFiltro
            // treats Id 0 as no filtering.
            ListaTipologieFiltro.Insert(0, new Tipologierisorse() { Id = 0, Codice = "", Descrizione = "" });
            TipologiaFiltro = ListaTipologieFiltro[0];
            InfoPage.VediPage<UCChannelManagerDisponibilita>(ListaUC, this);
        }

        internal void CaricaDateDisponibilita()
        {
            // The start date is compared with today's date at midnight, so a period starting today
            // is accepted. In scheduler mode the problem is logged instead of shown.
            if (Parametriinvio.DataInizio < DateTime.Now.Date) 
            { 
                if (!swscheduler) MessageBox.Show("Periodo richiesto non valido");
                else Resoconto = Resoconto + "Periodo richiesto non valido" + Environment.NewLine;
                return;
            }
            Ctrhotelriferimenti r = null;
            // With no price list selected, the provider receives a null reference.
            if (Parametriinvio.ListinoDisponibilita != null) r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
            provider.CaricaDateDisponibilita(this, r);
            // Wraps the loaded availability in its default collection view and attaches the type
            // filter, so the grid shows only rows for TipologiaFiltro.
            ListaDisponibilitaView = CollectionViewSource.GetDefaultView(Parametriinvio.ListaDisponibilita);
            ListaDisponibilitaView.Filter = ListaDisponibilitaFiltro;
        }

        private bool ListaDisponibilitaFiltro(object item)
        {
            // Rejects every row while no filter entry is selected. With the placeholder entry (Id
            // 0) it accepts every row, otherwise it accepts only rows of the selected type.
            Disponibilita d = (Disponibilita)item;
            if (d == null || TipologiaFiltro == null) return false;
            if (TipologiaFiltro.Id != 0 && d.IdTipologieRisorse != TipologiaFiltro.Id)
                return false;
            return true;
        }


        internal void CambiaDisponibilita(Disponibilita dispon)
        {
            // Edits happen in a modal dialog tied to this view model. Nothing is recalculated or
            // saved unless the dialog returns true.
            WPFInvioDisponibilita w = new WPFInvioDisponibilita(this);
            w.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            if (w.ShowDialog() != true) return;
            // Recomputes the derived columns from the edited values. Each colour turns red when
            // its difference is negative and green otherwise. These differences feed the later
            // send, which adds Differenza2 to Pubblicate.
            dispon.ResiduoPubblicate = FunzioniNumeriche.SottraiValore(dispon.Pubblicate, dispon.UtilizzoPubblicate);
            dispon.Differenza1 = FunzioniNumeriche.SottraiValore(dispon.Disponibili, dispon.ResiduoPubblicate);
            if (dispon.Differenza1 < 0) dispon.ColoreSfondo1 = Brushes.Red; else dispon.ColoreSfondo1 = Brushes.Green;
            dispon.Differenza2 = FunzioniNumeriche.SottraiValore(dispon.Residue, dispon.ResiduoPubblicate);
            if (dispon.Differenza2 < 0) dispon.ColoreSfondo2 = Brushes.Red; else dispon.ColoreSfondo2 = Brushes.Green;
            // Saves the single edited row against the reference list and then pushes only that row
            // to the channel.
            Ctrhotelriferimenti r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
            provider.AggiornaDisponibilita(r, dispon);
            EseguiAggiornamentoDisponibilita(dispon);
        }

        internal void InviaDisponibilita()
        {
            // In scheduler mode the start of the send is logged without a trailing newline.
            if (swscheduler) Resoconto = Resoconto + "Avvio invio disponibilità a " + Parametri.Tipo;
            if (Parametriinvio.ListaDisponibilita == null) return;
            // For an interactive send, the list is replaced by a filtered copy: by type id when a
            // real type is selected, or by type code for SiteMinder. Afterwards the list holds
            // only those rows until it is reloaded.
            if (!swscheduler)
            {
                if (TipologiaFiltro != null && TipologiaFiltro.Id != 0)
                    parametriinvio.ListaDisponibilita = new ObservableCollection<Disponibilita>(Parametriinvio.ListaDisponibilita.Where(x => x.IdTipologieRisorse == TipologiaFiltro.Id).ToList());
                else if (Parametri.Tipo == "SiteMinder" && TipologiaFiltro != null && !string.IsNullOrEmpty(TipologiaFiltro.Codice))
                    parametriinvio.ListaDisponibilita = new ObservableCollection<Disponibilita>(Parametriinvio.ListaDisponibilita.Where(x => x.CodiceTipologia == TipologiaFiltro.Codice).ToList());
            }
            else if (Parametri.Tipo == "SiteMinder" && TipologiaFiltro != null)
            {
                // In scheduler mode, filtering applies only to SiteMinder. With the placeholder
                // selected (Id 0, empty code) neither branch matches, so every row is kept.
                if (TipologiaFiltro != null && TipologiaFiltro.Id != 0)
                    parametriinvio.ListaDisponibilita = new ObservableCollection<Disponibilita>(Parametriinvio.ListaDisponibilita.Where(x => x.IdTipologieRisorse == TipologiaFiltro.Id).ToList());
                else if (TipologiaFiltro != null && !string.IsNullOrEmpty(TipologiaFiltro.Codice))
                    parametriinvio.ListaDisponibilita = new ObservableCollection<Disponibilita>(Parametriinvio.ListaDisponibilita.Where(x => x.CodiceTipologia == TipologiaFiltro.Codice).ToList());
            }
            foreach (Disponibilita dispon in Parametriinvio.ListaDisponibilita)
            {
                // Adds Differenza2 to Pubblicate, then clamps the result. Except for SolTourism,
                // it is raised to at least UtilizzoPubblicate, and it is never below 0. For
                // example, a result of 3 with 5 already used becomes 5, and a SolTourism result of
                // -2 becomes 0.
                dispon.Pubblicate = dispon.Pubblicate.AggiungiValore(dispon.Differenza2);
                if (Parametri.Tipo != "SolTourism" && dispon.Pubblicate < dispon.UtilizzoPubblicate) dispon.Pubblicate = dispon.UtilizzoPubblicate;
                if (dispon.Pubblicate < 0) dispon.Pubblicate = 0;
                // Rows are saved to the database only when a price list is selected, but the whole
                // list is still sent below either way.
                if (Parametriinvio.ListinoDisponibilita != null)
                {
                    Ctrhotelriferimenti r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
                    provider.AggiornaDisponibilita(r, dispon);
                }
            }

            if (Parametriinvio.ListaDisponibilita != null) EseguiAggiornamentoDisponibilita(Parametriinvio.ListaDisponibilita);
            if (!swscheduler)
            {
                // For SiteMinder, an interactive send ends here with no confirmation and no
                // reload. Other types show success and reload the grid, which also undoes the
                // filtered copy made above.
                if (parametri.Tipo == "SiteMinder") return;
                MessageBox.Show("Invio effettuato con successo");
                CaricaDateDisponibilita();
            }
            else Resoconto = Resoconto + "Invio effettuato con successo" + Environment.NewLine;
        }

        private void RichiamoDuplicati()
        {
            // Shows the duplicates page and collapses the shared Pannello.
            InfoPage.VediPage<UCChannelManagerDuplicati>(ListaUC, this);
            Pannello.Visibility = Visibility.Collapsed;
        }

        internal void CaricaDuplicati()
        {
            ListaPrenotazioni = provider.CaricaDuplicati();
        }

        internal void CancellaDuplicati()
        {
            // Only the rows the user ticked through Selezione are passed for deletion.
            provider.CancellaDuplicati(ListaPrenotazioni.Where(x => x.Selezione));
        }

        /// <summary>
        /// Controllo se è impostato un variazione di prezzo, in tal caso notifica se vuole variare anche il prezzo di listino secondo la percentuale di variazione della tipologia
        /// </summary>
        internal void ControlloVariazionePrezzoBase()
        {
            // This runs only when the currently selected type is flagged as the base price.
            if (Parametriinvio.Tipologia.swPrezzoBase != true) return;
            if (MessageBox.Show("Aggiorno altri prezzi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            Obvitix d = VarieHotel.GetObviTix();
            // Every type's new price is based on this original value, so the variations do not
            // build on one another. In percentage mode, a base of 100 with 10% gives 10.00, so
            // 110. In amount mode, the same 10 is added as-is, which also gives 110.
            decimal PrezzoUtilizzato = Parametriinvio.Valore;
            Ctrhotelriferimenti r = provider.CaricaRiferimento(Parametriinvio.ListinoDisponibilita.Id, Parametriinvio.DataInizio);
            // Types whose percentage is null or zero are skipped. Each remaining type overwrites
            // Parametriinvio.Tipologia and Valore, so after the loop both hold the last type's
            // values.
            foreach (var t in Parametriinvio.ListaTipologie.Where(x => x.PercentualeVariazionePrezzo != 0 && x.PercentualeVariazionePrezzo != null))
            {
                Parametriinvio.Tipologia = t;
                if (d.swVariazionePrezzoBaseImporto == true)
                {
                    decimal variazioneprezzobase = FunzioniNumeriche.ToDecimal(t.PercentualeVariazionePrezzo);
                    Parametriinvio.Valore = PrezzoUtilizzato + variazioneprezzobase;
                }
                else
                {
                    // The percentage share is rounded to 2 decimals before it is added.
                    decimal variazioneprezzobase = (PrezzoUtilizzato * Parametriinvio.Tipologia.PercentualeVariazionePrezzo.Value / 100).Arrotonda(2);
                    Parametriinvio.Valore = PrezzoUtilizzato + variazioneprezzobase;
                }
                provider.AggiornaPrezzi(Parametriinvio, r);
                EseguiAggiornamentoPrezzi();
            }
            // Reloads the rate view once, after all the derived prices have been written and sent.
            CaricaDateTariffe();
        }

        /// <summary>
        /// Scheduled run: for every property loads configuration and send data, then pushes
        /// availability for each changed booking in bridator history, collecting messages in Resoconto
        /// instead of showing dialogs. swscheduler is reset at the end.
        /// </summary>
        public void InviaDisponibilitaScheduler()
        {
            swscheduler = true;

            // Each property is processed in turn, and each one replaces the shared Parametri,
            // Parametriinvio and filter state.
            List<Libreria.GestioneTabelle.Tabelle> ListaStrutture = provider.getIdStruttureRicettive();
            foreach (Libreria.GestioneTabelle.Tabelle dato in ListaStrutture)
            {
                StrutturaCorrente = listastrutture.FirstOrDefault(x => x.Id == dato.Id);
                Parametri = provider.CaricaDatiConfigurazione(dato.Id);
                // A property is skipped only when its hotel code, type, user and password are all
                // empty.
                if (string.IsNullOrEmpty(Parametri.CodiceHotel) && string.IsNullOrEmpty(parametri.Tipo) && string.IsNullOrEmpty(parametri.Utente) && string.IsNullOrEmpty(Parametri.Password))
                    continue;
                // Availability is sent only when sw2Vie is true. A null or false value is logged,
                // and nothing is sent.
                if (!Parametri.sw2Vie.GetValueOrDefault())
                {
                    Resoconto += Environment.NewLine + "Parametro 2 vie impostato a " + (Parametri.sw2Vie == null ? "null" : "false");
                }
                else
                {
                    Resoconto += Environment.NewLine + "Inizio invio disponibilità " + dato.Descrizione;
                    swscheduler = true;
                    ImpostaToken(Parametri.CodiceHotel);
                    switch (Parametri.Tipo)
                    {
                        case "VerticalBooking":
                        case "RateTiger":
                        case "SiteMinder":
                            Parametriinvio = provider.CaricaDatiInvio(dato.Id, 15);
                            break;
                        case "HotelBB":
                            Parametriinvio = provider.CaricaDatiInvio(dato.Id, 32);
                            break;
                        default:
                            Parametriinvio = provider.CaricaDatiInvio(dato.Id);
                            break;
                    }
                    // Unlike GestioneDisponibilita, this filter checks only the first id slot and
                    // the first code slot when deciding which room types are mapped.
                    Parametriinvio.ListaTipologie = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie.Where(x => x.IdChannelManager.HasValue || !string.IsNullOrEmpty(x.CodiceChannelManager)));
                    try
                    {
                        Parametriinvio.ListinoDisponibilita = Parametriinvio.ListaListini.OrderBy(x => x.IdChannelManager).FirstOrDefault();
                        ListaTipologieFiltro = new ObservableCollection<Tipologierisorse>(Parametriinvio.ListaTipologie);
                        ListaTipologieFiltro.Insert(0, new Tipologierisorse() { Id = 0, Codice = "", Descrizione = "" });
                        TipologiaFiltro = ListaTipologieFiltro[0];
                    }
                    catch (Exception ex)
                    {
                        Resoconto += "Errore :" + ex.Message;
                    }

                    Resoconto += Environment.NewLine + "Caricati dati" + Environment.NewLine;

                    Resoconto += Environment.NewLine + "Caricate " + ListaTipologieFiltro.Count().ToString() + " tipologie" + Environment.NewLine;

                    foreach (Tipologierisorse item in ListaTipologieFiltro)
                    {
                        // Every entry, including the placeholder, is marked as selected.
                        item.Selezione = true;
                    }

                    List<Prenotazioni> LP = provider.GetStoricoDisponibilita(dato.Id);
                    // For this license value, the history of changed bookings is loaded for all
                    // properties instead of only the current one.
                    if (Libreria.InfoGlobali.LicenzaUso == "1062")
                    {
                        Resoconto += Environment.NewLine + "Richiesta prenotazioni variate per tutte le strutture";
                        LP = provider.GetStoricoDisponibilita();
                    }
                    Resoconto += Environment.NewLine + "Ottenute " + LP.Count().ToString() + " prenotazioni da inviare";
                    foreach (Prenotazioni pren in LP)
                    {
                        // Turns each booking into a date range to update. A start in the past
                        // becomes today. The end moves back one day unless the stay has zero
                        // nights. For example, the 10th to the 13th updates the 10th through the
                        // 12th.
                        Parametriinvio.DataInizio = pren.DataInizio;
                        if (Parametriinvio.DataInizio < DateTime.Now) Parametriinvio.DataInizio = DateTime.Now.Date;
                        if (pren.DataFine != pren.DataInizio) Parametriinvio.DataFine = pren.DataFine.AddDays(-1);
                        else Parametriinvio.DataFine = pren.DataFine;
                        // A stay that ends before today produces an inverted range and is skipped.
                        // Because this happens before the try block, AggiornaStorico is not called
                        // for that booking.
                        if (Parametriinvio.DataFine < Parametriinvio.DataInizio)
                        {
                            continue;
                        }
                        Resoconto += Environment.NewLine + "Aggiorno disponibilità dal " + Parametriinvio.DataInizio.ToString("dd/MM/yyyy") + " al " + Parametriinvio.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;
                        try
                        {
                            // The grid is reloaded for this booking's range before the send.
                            // swscheduler is set again right before the send, so
                            // InviaDisponibilita keeps logging instead of showing dialogs.
                            CaricaDateDisponibilita();
                            swscheduler = true;
                            InviaDisponibilita();
                        }
                        catch (Exception ex)
                        {
                            // Logs the inner exception's message when there is one, followed by
                            // the booking's number. The finally block still marks the history
                            // entry as processed.
                            Resoconto += ex.InnerException != null ? ex.InnerException.Message : ex.Message;
                            Resoconto += pren.Progressivo.ToString();
                        }
                        finally { provider.AggiornaStorico(pren.Id); }
                    }
                }
            }
            swscheduler = false;
        }

        private ObservableCollection<Disponibilita> ConvertiListaDisponibilita(ObservableCollection<Disponibilita> listadispon)
        {
            // Merges each type's daily rows into runs of consecutive days that share one value.
            // For example, days 1–3 with Residue 4, 4, 2 give one run covering days 1–2 with 4 and
            // one for day 3 with 2.
            ObservableCollection<Disponibilita> ret = new ObservableCollection<Disponibilita>();
            var tipologie = listadispon.Select(x => x.IdTipologieRisorse).Distinct();
            foreach (int idtipologia in tipologie)
            {
                Disponibilita ultima = null;
                var disponTipologia = listadispon.Where(x => x.IdTipologieRisorse == idtipologia);
                // -9999 is the starting value, chosen so that it differs from the first day's
                // value and forces a new run to open.
                int dispo = -9999;
                for (DateTime data = disponTipologia.Min(x => x.Data); data <= disponTipologia.Max(x => x.Data); data = data.AddDays(1))
                {
                    Disponibilita d = disponTipologia.FirstOrDefault(x => x.Data == data);
                    // Negative values are clamped to 0 before they are compared: Pubblicate for
                    // SolTourism, Residue for every other type.
                    if (d != null && parametri.Tipo == "SolTourism" && d.Pubblicate < 0) d.Pubblicate = 0;
                    else if (d != null && d.Residue < 0) d.Residue = 0;
                    int? disponibilita = d?.Residue;
                    if (parametri.Tipo == "SolTourism") disponibilita = d?.Pubblicate;
                    if (d != null && dispo != disponibilita)
                    {
                        if (ultima != null) ret.Add(ultima);
                        // For SolTourism and Hermes the runs carry Pubblicate, and for every other
                        // type they carry Residue.
                        if (parametri.Tipo == "SolTourism" || parametri.Tipo == "Hermes")
                            ultima = new Disponibilita() { IdTipologieRisorse = idtipologia, Data = data, DataFine = data, Pubblicate = d.Pubblicate };
                        else ultima = new Disponibilita() { IdTipologieRisorse = idtipologia, Data = data, DataFine = data, Residue = d.Residue };

                        dispo = d.Residue.GetValueOrDefault();
                    }
                    else ultima.DataFine = data;
                }
                // Adds the last open run of the type, because the loop adds a run only when the
                // next one begins.
                ret.Add(ultima);
            }
            return ret;
        }

        internal void GetEventiScheduler()
        {
            // Lists the scheduler events between DaScheduler and AScheduler, requested as an
            // Elenco.
            EventiScheduler = provider.GetEventiScheduler(DaScheduler, AScheduler, ChannelManager.Model.TipoRichiestaEventi.Elenco);
        }

        internal void GetEventiScheduler(DateTime dal, DateTime al)
        {
            // Loads the events for the given range, requested as a Verifica instead of an Elenco.
            EventiScheduler = provider.GetEventiScheduler(dal, al, ChannelManager.Model.TipoRichiestaEventi.Verifica);
        }
    }
}
