/*
 * Fills a booking from its selected customer, opens a booking on request from another page, and
 * drives the detail-editing screens. ParametriAgenzia copies the customer's commission, price
 * list, colour, channel, market and exchange type onto ItemCorrente, then warns about arrangement
 * charges billed to the wrong party. The two RichiamoEsterno methods load a booking, open it
 * through Modifica and jump to the detail whose resource covers a given date. AggiungiDettaglio
 * and VediPageGestioneDettaglio set up DettaglioCorrente, rebuild the button panel and pick the
 * first tab. The RichiamoDettaglio methods then swap user controls in FrameDettaglio, sharing
 * ItemCorrente, DettaglioCorrente and the sw flags.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data.Common;
using System.IO.Packaging;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Copies customer defaults onto the booking in a fixed order, so later steps see earlier
        /// ones: the customer's price list is set before the list colour is read, and that colour
        /// overrides the customer's colour.
        /// </summary>
        internal void ParametriAgenzia()
        {
            if (ItemCorrente.IdClifor != null)
            {
                // First throws if IdClifor is not in ListaClifor, so the customer list must be
                // loaded before this runs.
                ItemCorrente.Clifor = ListaClifor.First(x => x.Id == ItemCorrente.IdClifor);
                // A zero or null commission on the customer leaves the booking's current
                // commission untouched.
                if (ItemCorrente.Clifor.htlCommissione != null && ItemCorrente.Clifor.htlCommissione != 0)
                    ItemCorrente.Commissione = ItemCorrente.Clifor.htlCommissione;
                if (ItemCorrente.Clifor.htlIdCtrHotel != null)
                    ItemCorrente.IdCtrHotel = ItemCorrente.Clifor.htlIdCtrHotel;
                if (!String.IsNullOrEmpty(ItemCorrente.Clifor.htlColoreTableau))
                    ItemCorrente.Colore = ItemCorrente.Clifor.htlColoreTableau;

                // Uses IdCtrHotel after it may have just been taken from the customer; a list
                // found by PrendiListino with a non-empty colour wins over the customer's colour.
                if (ItemCorrente.IdCtrHotel != null)
                {
                    Ctrhotel listino = PrendiListino(ItemCorrente.IdCtrHotel);
                    if (listino != null)
                        if (!String.IsNullOrEmpty(listino.Colore))
                            ItemCorrente.Colore = listino.Colore;
                }

                if (!ItemCorrente.Clifor.htlCanale.IsNullOrZero())
                {
                    // A channel still equal to the hotel default counts as not chosen and is
                    // replaced silently; any other differing channel needs confirmation. Example:
                    // hotel default 1, customer 5: booking channel 1 becomes 5, booking channel 3
                    // triggers the question.
                    if (ItemCorrente.IdCanale == DatiGeneraliHotel.IdCanale)
                        ItemCorrente.IdCanale = ItemCorrente.Clifor.htlCanale;
                    else if (ItemCorrente.IdCanale != ItemCorrente.Clifor.htlCanale)
                    {
                        if (MessageBox.Show("Cambio il canale?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                                MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            ItemCorrente.IdCanale = ItemCorrente.Clifor.htlCanale;
                    }
                }

                if (!ItemCorrente.Clifor.htlMercato.IsNullOrZero())
                {
                    // Unlike the channel, the market is replaced silently only when it is null or
                    // zero; a different non-empty market needs confirmation.
                    if (ItemCorrente.IdMercato.IsNullOrZero())
                        ItemCorrente.IdMercato = ItemCorrente.Clifor.htlMercato;
                    else if (ItemCorrente.IdMercato != ItemCorrente.Clifor.htlMercato)
                    {
                        if (MessageBox.Show("Cambio il mercato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                                MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            ItemCorrente.IdMercato = ItemCorrente.Clifor.htlMercato;
                    }
                }

                // The exchange type is filled only when the booking has none and is never
                // overwritten or asked about.
                if (!ItemCorrente.Clifor.IdTipoCambio.IsNullOrZero() && ItemCorrente.IdTipoCambio.IsNullOrZero())
                    ItemCorrente.IdTipoCambio = ItemCorrente.Clifor.IdTipoCambio;

                ItemCorrente.AnagraficaClifor = GestioneAnagraficaProvider.GetAnagrafica(ItemCorrente.Clifor.IdAnagrafica);

                // For this relationship type the check looks for arrangement charges ('A' service
                // type) billed to the customer ('C'); for every other type, and with no customer,
                // it looks for those billed to the agency ('A').
                if (ItemCorrente.Clifor.htlTipoRapporto == 12975)
                {
                    Boolean swCons = false;
                    // Scanning stops at the first matching charge; only one warning is shown
                    // however many match.
                    foreach (Prenotazionidettaglio dettaglio in ItemCorrente.ListaDettaglio)
                    {
                        // Every charge is assumed to have bridator Servizio loaded; a null Servizio
                        // would throw inside the predicate.
                        if (dettaglio.ListaAddebiti.FirstOrDefault(x => x.Addebito == "C" && x.Servizio.htlTipoServizio == "A") != null)
                        {
                            swCons = true;
                            break;
                        }
                    }

                    if (swCons)
                    {
                        MessageBox.Show("ATTENZIONE! Presenza di arrangiamenti a carico del cliente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    }
                }
                else
                {
                    Boolean swAg = false;
                    foreach (Prenotazionidettaglio dettaglio in ItemCorrente.ListaDettaglio)
                    {
                        if (dettaglio.ListaAddebiti.FirstOrDefault(x => x.Addebito == "A" && x.Servizio.htlTipoServizio == "A") != null)
                        {
                            swAg = true;
                            break;
                        }
                    }

                    if (swAg)
                    {
                        MessageBox.Show("ATTENZIONE! Presenza di arrangiamenti a carico del'agenzia/ditta!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    }
                }
            }
            else
            {
                // With no customer, the booking's customer and registry references are cleared
                // before the agency-charge check.
                ItemCorrente.Clifor = null;
                ItemCorrente.AnagraficaClifor = null;
                Boolean swAg = false;
                foreach (Prenotazionidettaglio dettaglio in ItemCorrente.ListaDettaglio)
                {
                    if (dettaglio.ListaAddebiti.FirstOrDefault(x => x.Addebito == "A" && x.Servizio.htlTipoServizio == "A") != null)
                    {
                        swAg = true;
                        break;
                    }
                }

                if (swAg)
                {
                    MessageBox.Show("ATTENZIONE! Presenza di arrangiamenti a carico del'agenzia/ditta!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }
        }

        /// <summary>
        /// Looks first in ListaListini, then in ListaListiniPortali; an Id present in both resolves
        /// to the first, and an unknown or null Id returns null.
        /// </summary>
        internal Ctrhotel PrendiListino(int? idCtrHotel)
        {
            Ctrhotel listino = ListaListini.FirstOrDefault(x => x.Id == idCtrHotel);
            if (listino == null)
                listino = ListaListiniPortali.FirstOrDefault(x => x.Id == idCtrHotel);
            return listino;
        }
        
        //*** Richiamo prenotazioni esterno 
        public void RichiamoEsternoPrenotazione(int numeroprenotazione, int? idrisorsa, DateTime? datarisorsa)
        {
            // The flag is set before Modifica runs and is not reset in this method.
            swRichiamoEsterno = true;
            Prenotazioni.Model.Prenotazioni rin = GetPrenotazione(numeroprenotazione);
            if (rin != null)
            {
                // When Modifica returns false the bookings page is closed and no detail is
                // selected.
                if (!Modifica(rin))
                {
                    InfoGlobali.ChiudiPagina("Prenotazioni");
                }
                else
                {
                    // Without a resource Id the booking opens on its header and no detail page is
                    // shown.
                    if (idrisorsa != null)
                    {
                        Prenotazionidettaglio det = null;
                        foreach (Prenotazionidettaglio detMenu in rin.ListaDettaglio)
                        {
                            foreach (Prenotazionirisorse ris in detMenu.ListaCamere)
                            {
                                if (ris.IdRisorsa == idrisorsa)
                                {
                                    // The date window defaults to the detail's arrival and
                                    // departure; the resource's own start and end narrow it when
                                    // set. Example: detail 10–15, room starting 12: date 11 does
                                    // not match, 13 does (both bounds inclusive).
                                    var inizio = detMenu.DataArrivo;
                                    var fine = detMenu.DataPartenza;
                                    if (!ris.DataInizio.IsNullOrZero())
                                        inizio = (DateTime) ris.DataInizio;
                                    if (!ris.DataFine.IsNullOrZero())
                                        fine = (DateTime) ris.DataFine;
                                    // A null datarisorsa makes both comparisons false, so no
                                    // detail is selected.
                                    if (datarisorsa >= inizio && datarisorsa <= fine)
                                    {
                                        det = detMenu;
                                        // This break leaves only the resource loop; the det checks
                                        // below stop the outer loops too.
                                        break;
                                    }
                                }

                                if (det != null)
                                    break;
                            }

                            if (det != null)
                                break;
                        }

                        // The first detail found in list order is opened; with no match the
                        // booking stays on its header.
                        if (det != null)
                            ModificaDettaglio(det);
                    }
                }
            }
        }

        /// <summary>
        /// Same search as RichiamoEsternoPrenotazione, but the booking is fetched by Id, the
        /// resource is a room Id named idsala, and the date is required, so the search always runs.
        /// </summary>
        public void RichiamoEsternoPrenotazioneEvento(int idprenotazione, int idsala, DateTime datarisorsa)
        {
            swRichiamoEsterno = true;
            Prenotazioni.Model.Prenotazioni rin = GetPrenotazioneById(idprenotazione);
            if (rin != null)
            {
                if (!Modifica(rin))
                {
                    InfoGlobali.ChiudiPagina("Prenotazioni");
                }
                else
                {
                    Prenotazionidettaglio det = null;
                    foreach (Prenotazionidettaglio detMenu in rin.ListaDettaglio)
                    {
                        foreach (Prenotazionirisorse ris in detMenu.ListaCamere)
                        {
                            if (ris.IdRisorsa == idsala)
                            {
                                var inizio = detMenu.DataArrivo;
                                var fine = detMenu.DataPartenza;
                                if (!ris.DataInizio.IsNullOrZero())
                                    inizio = (DateTime) ris.DataInizio;
                                if (!ris.DataFine.IsNullOrZero())
                                    fine = (DateTime) ris.DataFine;
                                if (datarisorsa >= inizio && datarisorsa <= fine)
                                {
                                    det = detMenu;
                                    break;
                                }
                            }
                            if (det != null)
                                break;
                        }
                        if (det != null)
                            break;
                    }
                    if (det != null)
                        ModificaDettaglio(det);
                }
            }
        }

        internal void AggiungiDettaglio()
        {
            // A new detail takes the booking's dates, but arrival is moved up to the working date
            // when earlier. Example: booking from the 1st, working date the 3rd: arrival becomes
            // the 3rd.
            DettaglioCorrente = new Prenotazionidettaglio();
            DettaglioCorrente.DataArrivo = ItemCorrente.DataInizio;
            if (DettaglioCorrente.DataArrivo < DatiGeneraliHotel.DataLavoro)
                DettaglioCorrente.DataArrivo = DatiGeneraliHotel.DataLavoro;
            DettaglioCorrente.DataPartenza = ItemCorrente.DataFine;
            DettaglioCorrente.Durata = ItemCorrente.Durata;
            // Every child collection starts empty so the detail pages can count and bind to them
            // without null checks.
            DettaglioCorrente.ListaTipologie = new ObservableCollection<Prenotazionitipologie>();
            DettaglioCorrente.ListaComponenti = new ObservableCollection<Prenotazionicomponenti>();
            DettaglioCorrente.ListaCamere = new ObservableCollection<Prenotazionirisorse>();
            DettaglioCorrente.ListaRisorse = new ObservableCollection<Prenotazionirisorse>();
            DettaglioCorrente.ListaAddebiti = new ObservableCollection<Prenotazioniaddebiti>();
            DettaglioCorrente.ListaSconti = new ObservableCollection<Prenotazionisconti>();
            DettaglioCorrente.ListaPasti = new ObservableCollection<Prenotazionipasti>();
            DettaglioCorrente.ListaConti = new ObservableCollection<Prenotazioniconti>();
            // Only bookings in state "EA" copy their description onto the new detail.
            if (ItemCorrente.Stato == "EA")
                DettaglioCorrente.Descrizione = ItemCorrente.Descrizione;
            VediPageGestioneDettaglio();
        }

        private void VediPageGestioneDettaglio()
        {
            UCPrenotazioniDettaglioGestione page = new UCPrenotazioniDettaglioGestione(this);
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(page);

            // A saved detail (Id not zero) has its dates locked; changes go through btnCambioDate,
            // hidden for new details.
            if (DettaglioCorrente.Id != 0)
            {
                page.txtDataArrivo.IsEnabled = false;
                page.txtDataPartenza.IsEnabled = false;
                page.txtDurata.IsEnabled = false;
                page.btnCambioDate.Visibility = Visibility.Visible;
            }
            else
                page.btnCambioDate.Visibility = Visibility.Hidden;
 
            CreaPannelloGestioneDettaglio();

            
            // The first tab is "T" (types) or "C" (rooms): the hotel setting decides, unless the
            // detail holds only rooms (then C) or only types (then T). Example: setting C, detail
            // with 2 types and no rooms gives T.
            String tipogoo = "T";
            if (DatiGeneraliHotel.TipoImpegnoBooking == "C")
                tipogoo = "C";
            if (DettaglioCorrente.ListaTipologie.Count() == 0 && DettaglioCorrente.ListaCamere.Count() != 0)
                tipogoo = "C";
            if (DettaglioCorrente.ListaTipologie.Count() != 0 && DettaglioCorrente.ListaCamere.Count() == 0)
                tipogoo = "T";
            // State "EA" always opens the other-resources tab, whatever tipogoo says.
            if (ItemCorrente.Stato != "EA")
            {
                if (tipogoo == "C")
                    RichiamoDettaglioCamere();
                else
                    RichiamoDettaglioTipologie();
            }
            else
                RichiamoDettaglioRisorse();

            swDettaglioAperto = true;
            RisorsaCorrente = null;
            AbilitaDettaglioSx = false;
            AbilitaDettaglioDx = false;
            AbilitaDettaglioAAD = Visibility.Collapsed;
            // Navigation arrows appear only with more than one detail; the detail is located by
            // CodiceHash, so the first disables left and the last disables right.
            if (ItemCorrente.ListaDettaglio.Count() > 1)
            {
                AbilitaDettaglioAAD = Visibility.Visible;
                AbilitaDettaglioSx = true;
                AbilitaDettaglioDx = true;
                Prenotazionidettaglio detPos = ItemCorrente.ListaDettaglio.FirstOrDefault(x => x.CodiceHash == DettaglioCorrente.CodiceHash);
                if (detPos != null)
                {
                    if (detPos.CodiceHash == ItemCorrente.ListaDettaglio.First().CodiceHash)
                        AbilitaDettaglioSx = false;
                    if (detPos.CodiceHash == ItemCorrente.ListaDettaglio.Last().CodiceHash)
                        AbilitaDettaglioDx = false;
                }
                else
                {
                    // A detail not yet in the list, such as a new one, keeps left enabled and
                    // disables right.
                    AbilitaDettaglioDx = false;
                }
            }
        }

        private void CreaPannelloGestioneDettaglio()
        {
            // The panel is rebuilt on every opening; button captions must match the BottoneAttivo
            // strings each RichiamoDettaglio method sets.
            PannelloDettaglio.Svuota();
            PannelloDettaglio.BottoneAttivo = "";
            PannelloDettaglio.AggiungiBottone("Tipologie", RichiamoDettaglioTipologie, 100, 24);
            PannelloDettaglio.AggiungiBottone("Camere", RichiamoDettaglioCamere, 100, 24);
            PannelloDettaglio.AggiungiBottone("Addebiti", RichiamoDettaglioAddebiti, 100, 24);
            PannelloDettaglio.AggiungiBottone("Sconti", RichiamoDettaglioSconti, 100, 24);
            PannelloDettaglio.AggiungiBottone("Componenti", RichiamoDettaglioComponenti, 100, 24);
            PannelloDettaglio.AggiungiBottone("Altre risorse", RichiamoDettaglioRisorse, 100, 24);
            PannelloDettaglio.AggiungiBottone("Definizione conti", RichiamoDettaglioConti, 100, 24);
            PannelloDettaglio.AggiungiBottone("Riep. tipologie", RichiamoRiepilogoTipologie, 100, 24);
            PannelloDettaglio.AggiungiBottone("Pasti", RichiamoDettaglioPasti, 100, 24);
            PannelloDettaglio.AggiungiBottone("Spostamenti", RichiamoDettaglioSpostamenti, 100, 24);
        }

        /// <summary>
        /// Each tab method marks its button, replaces FrameDettaglio's content and clears
        /// swAggiornamento; this one also starts a fresh TipologiaCorrente.
        /// </summary>
        private void RichiamoDettaglioTipologie()
        {
            PannelloDettaglio.BottoneAttivo = "Tipologie";
            UCPrenotazioniDettaglioTipologie page = new UCPrenotazioniDettaglioTipologie(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(page);
            swAggiornamento = false;
            TipologiaCorrente = new Prenotazionitipologie();
        }

        /// <summary>
        /// Also starts a fresh DefinizioneCorrente, like the types tab.
        /// </summary>
        private void RichiamoDettaglioConti()
        {
            PannelloDettaglio.BottoneAttivo = "Definizione conti";
            UCPrenotazioniDettaglioDefinizioneConti page = new UCPrenotazioniDettaglioDefinizioneConti(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(page);
            swAggiornamento = false;
            DefinizioneCorrente = new Prenotazioniconti();
        }

        /// <summary>
        /// Unlike types and accounts, no fresh current record is created here.
        /// </summary>
        internal void RichiamoDettaglioCamere()
        {
            PannelloDettaglio.BottoneAttivo = "Camere";
            UCPrenotazioniDettaglioCamere page = new UCPrenotazioniDettaglioCamere(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(page);
            swAggiornamento = false;
        }

        private void RichiamoDettaglioRisorse()
        {
            PannelloDettaglio.BottoneAttivo = "Altre risorse";
            UCPrenotazioniDettaglioRisorse page = new UCPrenotazioniDettaglioRisorse(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(page);
            swAggiornamento = false;
        }

        public void RichiamoDettaglioAddebiti()
        {
            // Packages come from the company of the booking's structure; First throws if the
            // structure is missing, and Value throws if it has no IdAzienda.
            ListaPacchetti = provider.GetCaricaPacchetti(ListaStruttureRicettive.First(x => x.Id == ItemCorrente.IdStrutturaRicettiva).IdAzienda.Value);
            PannelloDettaglio.BottoneAttivo = "Addebiti";
            VisibilitaCondizioni = Visibility.Hidden;
            VisibilitaPacchetti = Visibility.Hidden;
            Ctrhotelstagioni stag = null;
            // Without a booking price list of bridator own, the hotel's default list applies, and it is
            // written back onto the booking, not only used for this lookup.
            if (ItemCorrente.IdCtrHotel == null && !DatiGeneraliHotel.IdCtrHotel.IsNullOrZero())
                ItemCorrente.IdCtrHotel = DatiGeneraliHotel.IdCtrHotel;
            // The season lookup needs both a price list and a set arrival date; otherwise stag
            // stays null and both the conditions panel and the arrangement prompt are skipped.
            if (!ItemCorrente.IdCtrHotel.IsNullOrZero() && DettaglioCorrente.DataArrivo != DateTime.MinValue)
            {
                Ctrhotel listinoCorrente = PrendiListino(ItemCorrente.IdCtrHotel);
                if (listinoCorrente != null)
                {
                    // Takes the first date row, in list order, whose start is on or before the
                    // arrival date.
                    Ctrhoteldate data = listinoCorrente.ListaDate.FirstOrDefault(x => x.DataInizio <= DettaglioCorrente.DataArrivo);
                    if (data != null)
                    {
                        stag = CercaStagione(listinoCorrente, data.IdCtrHotelStagioni);
                        if (stag.ListaAddebiti.Count() != 0)
                            VisibilitaCondizioni = Visibility.Visible;
                    }
                }
            }

            // Both panels start hidden and are shown only when data exists for them.
            if (ListaPacchetti.Count() != 0)
                VisibilitaPacchetti = Visibility.Visible;

            // A fresh charge and recomputed type totals are prepared before the page is built.
            AddebitoCorrente = new Prenotazioniaddebiti();
            CalcolaTotaliTipologie(DettaglioCorrente);
            Boolean swVediArr = true;


            // The arrangement choice is offered only when a season was found and the detail has no
            // arrangement charge yet.
            if (stag != null && DettaglioCorrente.ListaAddebiti.Where(x => x.Servizio.htlTipoServizio == "A").Count() == 0)
            {
                Tipologierisorse tiporis = IndividuaTipologiaListino();
                if (tiporis != null)
                {
                    List<Ctrhotelprezzi> ldg = stag.ListaTipologie.FirstOrDefault(z => z.IdTipologieRisorse == tiporis.Id).ListaPrezzi.ToList();
                    // With one price row no dialog appears and ControlloSingoloArrangiamento
                    // handles it below; the dialog is only for two or more.
                    if (ldg.Count() > 1)
                    {
                        // Each row carries the price-row Id with the service's code and
                        // description, so the choice maps back to a price row.
                        ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();
                        foreach (Ctrhotelprezzi record in ldg)
                        {
                            lista.Add(new Tabelle()
                            {
                                Id = record.Id,
                                Codice = ListaServizi.FirstOrDefault(z => z.Id == record.IdServizi).Codice,
                                Descrizione = ListaServizi.FirstOrDefault(z => z.Id == record.IdServizi).Descrizione
                            });
                        }

                        WPFPrenotazioniArrangiamentoSeleziona finestra = new WPFPrenotazioniArrangiamentoSeleziona(this, lista);
                        // ShowDialog returns the chosen row, or null when nothing is chosen,
                        // leaving AddebitoCorrente empty.
                        Tabelle recordarrangiamento = finestra.ShowDialog();
                        if (recordarrangiamento != null)
                        {
                            // Pre-fills the charge with the chosen service starting on arrival;
                            // swVediArr false skips the single-arrangement check.
                            Ctrhotelprezzi ldg1 = ldg.First(z => z.Id == recordarrangiamento.Id);
                            AddebitoCorrente = new Prenotazioniaddebiti();
                            AddebitoCorrente.Servizio = ListaServizi.First(x => x.Id == ldg1.IdServizi);
                            AddebitoCorrente.IdServizio = ldg1.IdServizi;
                            AddebitoCorrente.DataInizio = DettaglioCorrente.DataArrivo;
                            ControlloReparti(AddebitoCorrente.Servizio);
                            swVediArr = false;
                        }
                    }
                }
            }

            // State "EA" bookings and an arrangement just chosen above both skip
            // ControlloSingoloArrangiamento.
            if (ItemCorrente.Stato != "EA" && swVediArr)
                ControlloSingoloArrangiamento();

            swFocusAddebiti = false;
            swAggiornamento = false;
            swAggiornamentoReparto = false;
            // Focus goes to the charges entry when the detail still has no arrangement charge.
            if (DettaglioCorrente.ListaAddebiti.FirstOrDefault(x => x.Servizio.htlTipoServizio == "A") == null)
                swFocusAddebiti = true;
            // The page is built only after AddebitoCorrente and the flags above are set.
            UCPrenotazioniDettaglioAddebiti page = new UCPrenotazioniDettaglioAddebiti(this);
            FrameDettaglio.Children.Clear();
            FrameDettaglio.Children.Add(page);
            // The discounts offer appears only for an unsaved booking (Id 0) with a price list and
            // at least one charge, when ControlloSconti(true) returns true.
            if (ItemCorrente.IdCtrHotel != null && ItemCorrente.Id == 0 && ControlloSconti(true) == true && DettaglioCorrente.ListaAddebiti.Count() != 0)
            {
                if (MessageBox.Show("Presenza di sconti applicabili! Accedo alla sezione sconti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                        MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    RichiamoDettaglioSconti();
            }
        }

        /// <summary>
        /// Components open through RichiamoRooming instead of a FrameDettaglio page, and
        /// BottoneAttivo is not changed here.
        /// </summary>
        private void RichiamoDettaglioComponenti()
        {
            RichiamoRooming(DettaglioCorrente);
        }
    }
}
