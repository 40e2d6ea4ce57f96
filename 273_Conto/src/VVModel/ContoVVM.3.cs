/*
 * Builds the bill for the chosen recipients. Calcolo gathers them from the room filter, the
 * selected house rooms or the booking filter, then runs the open-table, lock and notice checks. It
 * loads charges through the provider, computes the tourist tax and calls PreparaConti before
 * showing the bill list page. VerificaPrenotazioniAperte checks and takes locks for each booking
 * involved. CalcoloTassaSoggiorno fills the tax due per recipient from ParametriTassaSoggiorno,
 * which Calcolo loads just before calling it. SelezionaCarta later narrows the loaded charges to
 * one charge card and calls PreparaConti again, reusing the ListaDestinatariConto, ElencoCarte and
 * Avvisi state that Calcolo writes.
 */
using Conto.DataAccess;
using Conto.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Conto.VVModel
{
    /// <summary>
    /// Classe di gestione che dialoga con il database associato al Conto.
    /// </summary>
    public partial class ContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Metodo che effettua le operazioni di calcolo del conto.
        /// </summary>
        /// <param name="swpdf">Stampa anteprima conto.</param>
        internal void Calcolo(bool swpdf)
        {
            // Amount threshold compared with each charged bill's TotaleDocumento near the end.
            // With 3000, a bill of 3000 or more shows the message and is switched to document type
            // FT.
            int limRicSemp = 3000;

            // Stops with an error when none of the four ways of choosing recipients is set: room
            // text, booking, account entity, or at least one selected house room.
            if (string.IsNullOrEmpty(CameraFiltro) && PrenotazioneFiltro == null && EntitaFiltro == null && ListaCamereCasa.Where(x => x.Selezionato).Count() == 0)
            {
                MessageBox.Show("Selezionare i soggetti a cui effettuare il conto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // With a room filter the guest list must already be loaded; otherwise the method ends
            // silently, since the code below indexes ListaOspiti[0].
            if (!string.IsNullOrEmpty(CameraFiltro) && ListaOspiti == null)
                return;
            // The first guest row can be a "TUTTI" placeholder with Id 0. Ticking it together with
            // another guest is rejected when the list has more than two rows. Example: rows TUTTI,
            // A, B with TUTTI and A ticked gives two selected out of three, so the message
            // appears.
            if (!string.IsNullOrEmpty(CameraFiltro) && ListaOspiti[0].Descrizione == "TUTTI" && ListaOspiti[0].Id == 0 && ListaOspiti[0].Selezionato && ListaOspiti.Count() > 2 && ListaOspiti.Where(x => x.Selezionato).Count() > 1)
            {
                MessageBox.Show("Selezione ospiti errata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // Reminder tied to one licence value only; the calculation carries on after it.
            if (InfoGlobali.LicenzaUso == "56")
                MessageBox.Show("ATTENZIONE! Verifica frigobar!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);

            // Refreshes the working date first, since the departure checks, the final/provisional
            // choice and the tax dates below all compare against it.
            DatiGeneraliHotel.DataLavoro = VarieHotel.GetObviTix().DataLavoro;

            // Clears the language and the recipient list so that nothing from a previous
            // calculation is carried into this one.
            LinguaPreconto = null;
            ListaDestinatariConto = new ObservableCollection<Destinatari>();
            if (!string.IsNullOrEmpty(CameraFiltro))
            {
                // When the TUTTI row is ticked, every real guest is taken by skipping the
                // placeholder; otherwise only the ticked rows count.
                if (ListaOspiti[0].Descrizione == "TUTTI" && ListaOspiti[0].Id == 0)
                {
                    if (ListaOspiti[0].Selezionato)
                        ListaDestinatariConto = new ObservableCollection<Destinatari>(ListaOspiti.Skip(1));
                    else
                        ListaDestinatariConto = new ObservableCollection<Destinatari>(ListaOspiti.Where(x => x.Selezionato));
                }
                else
                    ListaDestinatariConto = new ObservableCollection<Destinatari>(ListaOspiti.Where(x => x.Selezionato));
                if (ListaDestinatariConto.Count() != 0)
                {
                    // Guests from different bookings in the same room are billed together only if
                    // some of them leave on the working date. The user may then narrow the list to
                    // those departing; otherwise the calculation stops.
                    if (ListaDestinatariConto.Where(x => x.IdPrenotazioni != ListaDestinatariConto.First().IdPrenotazioni).Count() != 0)
                    {
                        if (ListaDestinatariConto.Where(x => x.DataPartenza == DatiGeneraliHotel.DataLavoro).Count() == 0)
                        {
                            MessageBox.Show("ATTENZIONE! Ospiti in camera appartenenti a prenotazioni diverse!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                            return;
                        }
                        else
                        {
                            if (MessageBox.Show("ATTENZIONE! Ospiti in camera appartenenti a prenotazioni diverse! Seleziono quelli in partenza?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                                return;
                            ListaDestinatariConto = new ObservableCollection<Destinatari>(ListaDestinatariConto.Where(x => x.DataPartenza == DatiGeneraliHotel.DataLavoro));
                        }
                    }
                    // Open tables on any recipient block the bill. Under one licence the user may
                    // choose to continue instead, with No as the default answer.
                    if (ListaDestinatariConto.Select(x => x.TavoliAperti).Sum() != 0)
                    {
                        if (InfoGlobali.LicenzaUso == "615")
                        {
                            if (MessageBox.Show("ATTENZIONE! Presenza di tavoli aperti! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                                return;
                        }
                        else
                        {
                            string add = string.Empty;
                            // Only the first recipient with open tables supplies the text shown in
                            // the warning.
                            var dest = ListaDestinatariConto.FirstOrDefault(x => x.TavoliAperti != 0);
                            if (dest != null)
                                add = dest.TavoloAperto;
                            MessageBox.Show("ATTENZIONE! Presenza di tavoli aperti (" + add + ")!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                            return;
                        }
                    }
                }
                // With the whole room selected, other rooms that share the first recipient's
                // Progressivo and departure date indicate a group, so the user must confirm
                // billing this room alone.
                if (ListaOspiti[0].Descrizione == "TUTTI" && ListaOspiti[0].Id == 0 && ListaOspiti[0].Selezionato)
                {
                    var numCamere = ListaDestinatari.Where(z => z.Progressivo == ListaDestinatariConto[0].Progressivo && z.Camera != CameraFiltro && z.DataPartenza == ListaDestinatariConto[0].DataPartenza).Count();
                    if (numCamere != 0)
                    {
                        if (MessageBox.Show("ATTENZIONE! Ospiti in gruppo! Confermi il conto per camera?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            return;
                    }
                }
            }
            else if (ListaCamereCasa.Where(x => x.Selezionato).Count() != 0)
            {
                // Holds the last selected house room that the provider's parking check flags. Any
                // hit stops the calculation before recipients are collected.
                string Daverificare = string.Empty;
                foreach (var camereCasa in ListaCamereCasa.Where(x => x.Selezionato))
                {
                    if (provider.VerificaParcheggio(camereCasa.Camera))
                        Daverificare = camereCasa.Camera;
                }
                if (!string.IsNullOrEmpty(Daverificare))
                {
                    MessageBox.Show("ATTENZIONE! Camera " + Daverificare + " in parcheggio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                ListaDestinatariConto = new ObservableCollection<Destinatari>();
                // Collects the recipients of each selected house room, filtered by package number
                // when one is set; an empty filter keeps everyone.
                foreach (var camereCasa in ListaCamereCasa.Where(x => x.Selezionato))
                {
                    foreach (var destinatario in camereCasa.ListaDestinatari)
                    {
                        if (string.IsNullOrEmpty(PackageNumberFiltro) || PackageNumberFiltro == destinatario.PackageNumber)
                            ListaDestinatariConto.Add(destinatario);
                    }
                }
            }
            else if (PrenotazioneFiltro != null)
            {
                // The booking's guest list becomes the recipients; the list being concatenated is
                // still empty at this point.
                ListaDestinatariConto = new ObservableCollection<Destinatari>( PrenotazioneFiltro.ListaOspiti.Concat(ListaDestinatariConto));
            }
            // When the first recipient's tourist tax goes to the group leader, the user can drop
            // the tax calculation. Dropping it later forces a provisional bill through
            // swNoDefinitivo.
            if (swCalcoloTassaSoggiorno && !swSoloTassaSoggiorno && ListaDestinatariConto.Count() != 0 && ListaDestinatariConto[0].swTassaSoggiornoCapogruppo)
            {
                if (MessageBox.Show("ATTENZIONE! Tassa di soggiorno a capogruppo! Escludo il calcolo della tassa?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    swCalcoloTassaSoggiorno = false;
            }
            // Reset here because the loop below sets them again from the current recipients.
            swNoDefinitivo = false;
            Avvisi= string.Empty;

            // Locks must pass before any charge is read; on failure the method has already called
            // ScaricaPrenotazioni.
            if (!VerificaPrenotazioniAperte())
                return;

            // The bill language follows the first recipient that has a language code. If that code
            // is not in ListaLingue, LinguaPreconto stays null.
            if (ListaDestinatariConto.FirstOrDefault(x => !string.IsNullOrEmpty(x.CodiceLingua)) != null)
                LinguaPreconto = ListaLingue.FirstOrDefault(x => x.Codice == ListaDestinatariConto.FirstOrDefault(z => !string.IsNullOrEmpty(z.CodiceLingua)).CodiceLingua);
            bool swavviso = false;
            foreach (var destinatario in ListaDestinatariConto)
            {
                // Any recipient not leaving on the working date rules out a final bill. Example:
                // working date the 10th and one guest leaving the 12th sets swNoDefinitivo, so a
                // "D" bill becomes "P".
                if (destinatario.DataPartenza != DatiGeneraliHotel.DataLavoro)
                    swNoDefinitivo = true;
                if (!string.IsNullOrEmpty(destinatario.Avviso))
                {
                    swavviso = true;
                    // Each notice is appended once; the Contains check on the accumulated text
                    // skips repeats coming from several recipients.
                    if (!Avvisi.Contains(destinatario.Avviso))
                        Avvisi += destinatario.Avviso + Environment.NewLine;
                }
                if (!string.IsNullOrEmpty(destinatario.AvvisoComponente))
                {
                    string avviso = string.Empty;
                    // Guest-level notices are prefixed with the room and guest name, so the same
                    // text on two guests still produces two separate lines.
                    if (!string.IsNullOrEmpty(destinatario.Camera))
                        avviso = "Camera " + destinatario.Camera.ToString() + " Ospite " + destinatario.Descrizione + " ";
                    avviso += destinatario.AvvisoComponente;
                    swavviso = true;
                    if (!Avvisi.Contains(avviso))
                        Avvisi += avviso + Environment.NewLine;

                }
            }
            // Without the tax calculation the bill cannot be final either.
            if (!swCalcoloTassaSoggiorno)
                swNoDefinitivo = true;
            if (TipoConto == "D" && swNoDefinitivo)
                TipoConto = "P";
            
            if (EntitaFiltro != null)
            {
                // The account is added after the final-bill checks, so bridator departure date never
                // affects swNoDefinitivo.
                ListaDestinatariConto.Add(EntitaFiltro);
                
                // Under one licence, the account entity is checked for open tables through the
                // provider, and the calculation stops if it has any.
                if(InfoGlobali.LicenzaUso=="301")
                {
                    if(provider.VerificaTavoliAperti((int)EntitaFiltro.Id))
                    {
                        MessageBox.Show("ATTENZIONE! Presenza di tavoli aperti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                        return;
                    }
                }
            } 

            // Charge cards linked to the recipients are listed one per line and appended to the
            // notices; SelezionaCarta can later narrow them to a single card.
            ElencoCarte = provider.CercaCarte(ListaDestinatariConto);
            TestoElencoCarte = string.Empty;
            if (ElencoCarte.Count() != 0)
            {
                foreach (var carta in ElencoCarte)
                    TestoElencoCarte+= (string.IsNullOrEmpty(TestoElencoCarte)?"": Environment.NewLine) + "Carta addebito: " + carta.Codice;
                Avvisi += TestoElencoCarte;

            }
            DateTime dataRiferimento;
            dataRiferimento = DataFiltro;
            // Charges are read up to DataFiltro, unless the calculation type is "O", which uses
            // the working date instead.
            if (TipoCalcolo == "O")
                dataRiferimento = DatiGeneraliHotel.DataLavoro;
            // In tax-only mode no charges are loaded and the bill is forced to provisional.
            if (!swSoloTassaSoggiorno)
                provider.PrendiAddebiti(DatiGeneraliHotel.DataLavoro, ListaDestinatariConto, TipoCalcolo, dataRiferimento, swNotteEsclusa, swEsclusioneSoggiorno, swEsclRaggrupRistorante, swEsclusioneExtra);
            else
                TipoConto = "P";
            // Tax is computed for non-"A" bills that are final or have tax enabled, and never for
            // an account entity. The parameters are loaded first because CalcoloTassaSoggiorno
            // reads them.
            if (TipoConto != "A" && (TipoConto == "D" || swCalcoloTassaSoggiorno) && EntitaFiltro == null)
            {
                ParametriTassaSoggiorno = LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaCorrente.Id);
                CalcoloTassaSoggiorno();
            } 

           // The header recipient is the one with the lowest IdSchedeps, then the lowest Id. Its
           // registry record is loaded only when it is missing and no account entity is being
           // billed.
           DestinatarioIntestazione= ListaDestinatariConto.OrderBy(x => x.IdSchedeps).ThenBy(y => y.Id).First();
            if (DestinatarioIntestazione.Anagrafica == null && EntitaFiltro == null)
                DestinatarioIntestazione.Anagrafica = provider.CaricaAnagraficaIntestatario(DestinatarioIntestazione.Id);
            // Set just before PreparaConti rebuilds the bills; SelezionaCarta calls PreparaConti
            // without setting it.
            swCambiaTipoConto = true;
            PreparaConti();

            // Preview mode stops here: the bills are prepared, but no external cash document, page
            // or notice follows.
            if (swpdf)
                return;
            // For external bill type 2 with no bill produced, one empty cash document is created
            // for the first recipient. It takes its section and register number from the external
            // settings and charge type "C".
            if (TipoContoEsterno == 2 && ListaCassa.Count() == 0)
            {
                var destinatario = ListaDestinatariConto[0];
                var cassaEsterna = new Cassa
                {
                    IdStrutturaRicettiva = StrutturaCorrente.Id,
                    Conto = 1,
                    Intestatario = destinatario.Anagrafica,
                    IdAnagraficaIntestatario = destinatario.IdAnagraficaIntestazione,
                    IdPrenotazioni = destinatario.IdPrenotazioni,
                    Sezionale = SezionaleEsterno,
                    NumeroCassa = NumeroCassaEsterno,
                    TipoCalcolo = TipoConto,
                    ListaDettaglio = new ObservableCollection<Cassadettaglio>(),
                    TotaleComplessivo = 0,
                    Addebito = "C",
                    ListaAddebiti = new ObservableCollection<Addebiti>(),
                    ListaIncassi = new ObservableCollection<Cassaincassi>(),
                    ListaSospesi = new ObservableCollection<Partite>(),
                    ListaAcconti = new ObservableCollection<Cassaacconti>(),
                    ListaComponentiTassaSoggiorno = new ObservableCollection<Destinatari>(),
                    Destinatario = destinatario,
                };
                if (StrutturaCorrente.TipoStampaCorrispettivi == "FT")
                    cassaEsterna.TipoDocumento = "FT";
                ListaCassa.Add(cassaEsterna);
            }
            // The account entity's room, when present, is copied to the first bill.
            if (TipoContoEsterno == 2 && !string.IsNullOrEmpty(EntitaFiltro.Camera))
                ListaCassa[0].Camera = EntitaFiltro.Camera;

            // Shows the bill list page bound to this view model.
            InfoPage.VediPage<UCContoElenco>(ListaUC, this);

            if (swavviso)
                MessageBox.Show("ATTENZIONE! Presenza avvisi!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            // Under one licence, only the first charged bill that reaches the threshold is
            // converted; the loop breaks after it.
            if (InfoGlobali.LicenzaUso == "154")
            {
                foreach (var cassa in ListaCassa)
                {
                    if (cassa.Addebito == "C" && cassa.TotaleDocumento >= limRicSemp)
                    {
                        MessageBox.Show("ATTENZIONE! Presenza di conti di importo pari o superiore a " + limRicSemp.ToString() +"Euro!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        cassa.TipoDocumento = "FT";
                        break;
                    }
                }
            }
            // Under another licence, each bill's notes receive a reference built from the distinct
            // Progressivo values. Example: recipients with Progressivo 12, 12 and 15 give "RIF.
            // -12-15", appended after a space when notes already exist.
            if (InfoGlobali.LicenzaUso == "792" )
            {
                var RiferimentoSos = "RIF. ";
                var rif = ListaDestinatariConto.Select(p => new { p.Progressivo }).Distinct();
                foreach (var key in rif)
                    RiferimentoSos += "-" + key.Progressivo;
                foreach (var cassa in ListaCassa)
                { 
                        if (string.IsNullOrEmpty(cassa.Note))
                            cassa.Note = RiferimentoSos;
                        else
                            cassa.Note += " " + RiferimentoSos;
                }
            }
            // For one licence and one client Id, the guest names are added to the current bill's
            // details as description-only lines under a heading line.
            if (InfoGlobali.LicenzaUso == "851" && CassaCorrente.IdCliente == 754 && ListaDestinatariConto.Count() > 0)
            {
               CassaCorrente.ListaDettaglio.Add(new Cassadettaglio { Descrizione = "Elenco nominativo ospiti:" });  
                foreach (var ospiti in ListaDestinatariConto)
                    CassaCorrente.ListaDettaglio.Add(new Cassadettaglio { Descrizione = ospiti.Nominativo });
            }
        }
        /// <summary>
        /// Metodo che effettua la selezione della Carta di addebito.
        /// </summary>
        internal void SelezionaCarta()
        {
            // The dialog is expected to set SelezioneCarta; while it stays null, nothing changes.
            WPFSelezioneCarta wPFSelezioneCarta = new WPFSelezioneCarta(this);
            wPFSelezioneCarta.ShowDialog();
            if (SelezioneCarta == null)
                return;
            // Keeps only the chosen card and replaces the notices with its line, which drops the
            // other notices that Calcolo gathered.
            ElencoCarte = new ObservableCollection<CarteAddebito>(ElencoCarte.Where(x => x.Id == SelezioneCarta.Id));
            TestoElencoCarte = "Carta addebito: " + SelezioneCarta.Codice;
            Avvisi = TestoElencoCarte;
            // Each recipient keeps only the charges on the chosen card, in both the plain and the
            // grouped list, before the bills are rebuilt.
            foreach (var destinatario in ListaDestinatariConto)
            {
                destinatario.ListaAddebiti = new ObservableCollection<Addebiti>(destinatario.ListaAddebiti.Where(x => x.IdCarteAddebito == SelezioneCarta.Id));
                destinatario.ListaAddebitiRaggruppati = new ObservableCollection<Addebiti>(destinatario.ListaAddebiti.Where(x => x.IdCarteAddebito == SelezioneCarta.Id));
            }
            PreparaConti();
        }
        /// <summary>
        /// Metodo che effettua la verifica di libertà delle prenotazioni con cui si sta lavorando.
        /// </summary>
        /// <returns>Vero o falso in base allo stato dei lock.</returns>
        private bool VerificaPrenotazioniAperte()
        {
            // No recipient list means there is nothing to lock.
            if (ListaDestinatariConto == null)
                return true;
            bool continua = true;
            // Distinct booking ids are kept in ListaPrenotazioniCalcolo; null ids are skipped by
            // the loop.
            ListaPrenotazioniCalcolo = new List<int?>(ListaDestinatariConto.Select(Tcomp => Tcomp.IdPrenotazioni).Distinct());
            foreach (var IdPrenotazione in ListaPrenotazioniCalcolo.Where(x => x.HasValue))
            {
                int t = (int)IdPrenotazione;
                // A lock on the booking itself stops the bill. ListaAperta asks the user to close
                // the booking first, while ListaChiusa shows the details from Lock.InfoLock.
                StatoLock controllo = Lock.IsLocked("Prenotazioni", t);
                if (controllo == StatoLock.ListaChiusa || controllo == StatoLock.ListaAperta)
                {
                    if (controllo == StatoLock.ListaAperta)
                        MessageBox.Show("Attenzione bisogna chiudere prima la prenotazione interessata.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    else
                        MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    continua = false;
                    break;
                }
                // Without a room filter, the bill lock is taken per booking. With a room filter it
                // is taken per room resource, so two rooms of one booking pass these checks
                // independently.
                if (string.IsNullOrEmpty(CameraFiltro))
                {
                    controllo = Lock.IsLocked("PrenotazioniConto", t);

                    if (controllo == StatoLock.ListaChiusa || controllo == StatoLock.ListaAperta)
                    {
                        if (controllo == StatoLock.ListaAperta)
                            MessageBox.Show("Attenzione bisogna liberare il conto per la prenotazione interessata.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        else
                            MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        continua = false;
                        break;
                    }
                    // The lock is taken only after this booking's checks pass, so earlier bookings
                    // in the loop can already be locked when a later one fails.
                    Lock.LockTable("PrenotazioniConto", t);
                }
                else
                {
                    // The room text is turned into its resource id, and that same id is checked
                    // and locked on every pass of the loop.
                    var idCamera = provider.GetIdRisorsa(StrutturaCorrente.Id, CameraFiltro);
                    controllo = Lock.IsLocked("PrenotazioniContoRisorsa", idCamera);

                    if (controllo == StatoLock.ListaChiusa || controllo == StatoLock.ListaAperta)
                    {
                        if (controllo == StatoLock.ListaAperta)
                            MessageBox.Show("Attenzione bisogna liberare il conto per la camera interessata.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        else
                            MessageBox.Show(Lock.InfoLock(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        continua = false;
                        break;
                    }
                    Lock.LockTable("PrenotazioniContoRisorsa", idCamera);
                }
            }
            // On failure, ScaricaPrenotazioni is called before false is returned, which makes
            // Calcolo stop.
            if (!continua)
                ScaricaPrenotazioni();
            return continua;
        }
        /// <summary>
        /// Metodo che effettua il calcolo della Tassa di soggiorno.
        /// </summary>
        private void CalcoloTassaSoggiorno()
        {
                // A single provider call is made for all recipients before the per-recipient
                // amounts are computed.
                provider.AggiornaTassaPagata(ListaDestinatariConto);
            foreach (var Destinatario in ListaDestinatariConto)
            {
                // The end date defaults to departure. Type "D" uses the day after DataFiltro and
                // "O" the day after the working date, both capped at departure. Example: departure
                // the 15th, type "O" and working date the 12th give the 13th; a working date of
                // the 16th gives the 17th, capped to the 15th.
                DateTime DataDaCalcolare = Destinatario.DataPartenza;
                if (TipoCalcolo == "D")
                    DataDaCalcolare = DataFiltro.AddDays(1);
                if (TipoCalcolo == "O")
                    DataDaCalcolare = DatiGeneraliHotel.DataLavoro.AddDays(1);
                if (DataDaCalcolare > Destinatario.DataPartenza)
                    DataDaCalcolare = Destinatario.DataPartenza;
                // The amount is left untouched for recipients flagged swNR or with a manually set
                // tax, and when the parameters mark the tax as complimentary; a null flag counts
                // as not complimentary.
                if (!Destinatario.swNR && !Destinatario.swTassaSoggiornoManuale && (ParametriTassaSoggiorno.swTassaSoggiornoOmaggio == null || (bool)ParametriTassaSoggiorno.swTassaSoggiornoOmaggio == false))
                    Destinatario.TassaSoggiornoDovuta = VarieHotel.CalcoloTassaSoggiorno(ParametriTassaSoggiorno, Destinatario.DataArrivo, DataDaCalcolare, Destinatario.EsenzioneTassaSoggiorno, Destinatario.DecorrenzaEsenzioneTassaSoggiorno, Destinatario.DataPrenotazione);
            }
        }
    }
}
