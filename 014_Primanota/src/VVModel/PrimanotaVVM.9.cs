/*
 * Deletes, moves between and checks the current prima nota entry held in PNCorrente, and lays out
 * the general entry panel UCPNG. Deletion runs in a fixed order. CtrCancellaPN sets two flags
 * through checks and prompts. CancellaPN then gives back numbering through RipristinoNumeratori
 * before it removes collections, effects, FE rows, VAT-on-cash data and the entry itself.
 * PrecedentePN and SuccessivaPN save the entry and load a neighbour in ListaPN. EnabledUCPNG shows
 * or hides panel rows according to the model's VAT register and the causal's settings.
 * ctrDataRegistrazione checks the registration date and derives DataCompetenza and
 * DataRegistroIva. All of these share PNCorrente, CausaleCorrente, ModelloCorrente and the other
 * current-selection properties of the partial class.
 */
using System;
using System.Data;
using System.Linq;
using Primanota.DataAccess;
using Primanota.Model;
using System.Windows;
using Libreria;
using LibreriaContabilita;
using GestioneAnagrafica;
using Libreria.GestioneTabelle;
using System.Text.RegularExpressions;
using System.Windows.Media;
using System.Windows.Media.Animation;
using LibreriaWS;
using LibreriaMagazzino;
using Primanota.Ribaltamenti;
using GestioneAnagrafica.Sincronizza;
using LibreriaContabilita.Modelli;
using Primanota.Exports;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using Controlli.ControlliPiuUsati;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Both branches end by clearing FE state and closing the management page, so the caller
        /// always leaves the entry page after this call.
        /// </summary>
        public void Cancella()
        {
            // An entry never saved, or one without a causal, has nothing stored to delete; only
            // bridator reserved numbers are given back.
            if (PNCorrente == null || PNCorrente.Id == 0 || CausaleCorrente == null)
            {
                RipristinoNumeratori();
            }
            else
            {
                // Both flags start true, but CtrCancellaPN resets them itself, so these initial
                // values have no effect on the outcome.
                bool swcancella = true;
                bool swpartite = true;
                CtrCancellaPN(ref swcancella, ref swpartite);
                // Passing true for swrichiesta makes CancellaPN ask for one last confirmation
                // after the checks.
                CancellaPN(swcancella, swpartite, true);
                // Removes the documents linked under the "PN" key and this entry's Id.
                GestioneAnagrafica.Varie.CancellaDocumenti("PN", PNCorrente.Id);
            }
            AzzeraFE();
            ChiudiPageGestione();
        }
        /// <summary>
        /// swcancella false stops the whole deletion; swpartite false keeps the open item and bridator
        /// payment slips while the entry is still deleted.
        /// </summary>
        private void CtrCancellaPN(ref bool swcancella, ref bool swpartite)
        {
            // The flags are reset on entry, so each check below can only turn a flag off, never
            // back on.
            swcancella = true;
            swpartite = true;
            // Open-item checks apply only to causals with GestionePartite "C" and only when an
            // open item is loaded.
            if (CausaleCorrente.GestionePartite == "C" && PartitaAperta != null)
            {

                // The effect type is found in two steps: the entry's payment code gives the
                // condition, and that condition's IdTabTipoPagamento gives the effect type.
                Tipipagamenti condizionepagamento =
                   ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                Tabelle TipoEffetto =
                    ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();
                // A non-zero Srenrilor keeps the open item, unless the effect type code is "AN".
                if (PartitaAperta.Srenrilor != 0 && TipoEffetto.Codice != "AN")
                {
                    MessageBox.Show("ATTENZIONE!! Risultano movimenti legati alla partita ,la partita non verrà cancellata!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Information);
                    swpartite = false;
                }
                // This applies to effect subtype "E" on an open item of type "C". When
                // Effetti.ctrEffetti returns false, the open item is kept.
                if (condizionepagamento != null && TipoEffetto != null && TipoEffetto.Sottotipo == "E" && PartitaAperta.Tipo == "C")
                {
                    if (!Effetti.ctrEffetti(PartitaAperta))
                    {
                        MessageBox.Show("ATTENZIONE!! Risultano effetti legati alla partita ,la partita non verrà cancellata!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Information);
                        swpartite = false;
                    }
                }
            }
            // A certification with uses on its tribute blocks the whole deletion, and the user
            // gets no prompt to override it.
            if (CertificazioneCorrente != null && CertificazioneCorrente.Id != 0)
            {
                if (TributoCorrente.Utilizzo.Count()!=0)
                {
                    MessageBox.Show("ATTENZIONE!! Risultano utilizzi legati al tributo", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                   MessageBoxImage.Information);
                    swcancella = false;
                }
            }
            // ListaCespiti is reloaded here from the entry's Id, which replaces any list already
            // held by the view-model.
            if (CausaleCorrente.GestioneCespiti == "A")
            {
                ListaCespiti = provider.LeggiCespiti(PNCorrente.Id);
                if (ListaCespiti.Count() != 0)
                {
                    // The prompt defaults to No, so dismissing it without answering cancels the
                    // deletion.
                    if (MessageBox.Show("ATTENZIONE!! Risultano cespiti legati alla registrazione! Confermi la cancellazione della registrazione di prima nota!",
                        Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) swcancella = false;
                }
            }
            // The checks do not stop at the first refusal, so the user can see several messages
            // even after swcancella has turned false.
            if (ModelloCorrente.TipoModello =="BC" || ModelloCorrente.TipoModello == "PP" )
            {
                if (MessageBox.Show("Stai cancellando una registrazione di chiusura,Confermi la cancellazione",
                       Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) swcancella = false;
            }
            if (ModelloCorrente.TipoModello == "BA")
            {
                if (MessageBox.Show("Stai cancellando una registrazione di apertura,Confermi la cancellazione",
                       Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) swcancella = false;
            }
        }
        /// <summary>
        /// Does nothing when swcancella is false. swrichiesta controls whether the user is asked
        /// before anything is removed.
        /// </summary>
        private void CancellaPN(bool swcancella, bool swpartite, bool swrichiesta)  //Procedura di Distruzione di uan PN
        {
            if (swcancella)
            {
                if (swrichiesta)
                {
                    if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
                }
                // Numbering is rolled back before any data is removed, while PNCorrente still
                // holds bridator protocol and entry numbers.
                RipristinoNumeratori();
                    // Collections are removed per account row Id, before the rows themselves are
                    // deleted.
                    foreach (Primanotaconti item1 in PNCorrente.ListaConti)
                    {
                        Libreria.PartiteAperte.CancellaIncassi(item1.Id);
                    }
                    // Effects are removed only when the open item is also being deleted.
                    if (swpartite) Effetti.CancellaEffetti(PartitaAperta);
                    // Clears the FE table rows for this entry.
                    provider.AzzeraTabellaFE(PNCorrente.Id);

                    // VAT-on-cash data is undone before the entry row is deleted, while the entry
                    // and bridator causal can still be read.
                    LibreriaContabilita.MovimentiContabili.CancellaIvaPerCassa(true, CausaleCorrente, ListaCausali,AziendaCorrente.StrutturaBilancio, AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente, SezionaleCorrente);
                    // swpartite is passed on so the library keeps or removes the open item,
                    // together with the Id of the open item and the Id of the certification.
                    LibreriaContabilita.MovimentiContabili.CancellaPN(PNCorrente.Id, swpartite, PartitaAperta.Id, CertificazioneCorrente.Id,
                        CausaleCorrente.GestioneCespiti);
            }
        }
        /// <summary>
        /// Gives back the VAT protocol, the CEE protocol and the entry number. Each counter is
        /// scaled for the company and activity in the year held in nesercizio.
        /// </summary>
        private void RipristinoNumeratori()
        {
            string TipoProtocollo = string.Empty;

            // The numbering year is the entry's exercise, unless the purchase case below changes
            // it.
            int nesercizio = PNCorrente.Esercizio;
            //Controllo di utilizzo cambio numeratori su Cliente Fornitori con causale iva.
            
            if (CausaleCorrente != null && ModelloCorrente != null && !string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                // Registers "A", "V" and "C" map to the series PROTA, PROTV and PROTC. Any other
                // register leaves TipoProtocollo empty.
                switch (ModelloCorrente.RegistroIVA)
                {
                    case "A":
                        TipoProtocollo = "PROTA";
                        // For purchases, the receipt year decides the series year. Example:
                        // exercise 2023 and receipt date 10 Jan 2024 give nesercizio 2024.
                        if (PNCorrente.DataRicezioneDocumento != null && PNCorrente.DataRicezioneDocumento.Value.Year != PNCorrente.Esercizio) nesercizio = PNCorrente.DataRicezioneDocumento.Value.Year;
                        break;
                    case "V":
                        TipoProtocollo = "PROTV";
                        break;
                    case "C":
                        TipoProtocollo = "PROTC";      //TIPO REGISTRO CORRISPETTIVI
                        break;
                }

                // A protocol is given back only when both the entry's protocol and the causal's
                // VAT sezionale are set and non-zero.
                if (!PNCorrente.ProtocolloIva.IsNullOrZero() && !CausaleCorrente.SezionaleIVA.IsNullOrZero())
                    Libreria.Varie.ScalaNumerazione(TipoProtocollo, AziendaCorrente.Codice, AttivitaCorrente.Codice, nesercizio, CausaleCorrente.SezionaleIVA.Value, "", PNCorrente.ProtocolloIva.Value);
                // Clearing the CEE protocol when the causal has no CEE sezionale makes the next
                // check skip the CEE series.
                if (CausaleCorrente.SezionaleIVACEE.IsNullOrZero()) PNCorrente.ProtocolloCEEIva = null;

                // The CEE protocol is always scaled on the PROTV series, whatever the model's
                // register.
                if (!PNCorrente.ProtocolloCEEIva.IsNullOrZero() && !CausaleCorrente.SezionaleIVACEE.IsNullOrZero())
                    Libreria.Varie.ScalaNumerazione("PROTV", AziendaCorrente.Codice, AttivitaCorrente.Codice, nesercizio, CausaleCorrente.SezionaleIVACEE.Value, "", PNCorrente.ProtocolloCEEIva.Value);

            }
            // The entry number is scaled even for causals with no VAT register. Sezionale 0 is
            // used for this series.
            Libreria.Varie.ScalaNumerazione("PN", AziendaCorrente.Codice, AttivitaCorrente.Codice, nesercizio, 0, "", PNCorrente.NumeroRegistrazione);
        }
        /// <summary>
        /// Saves the current entry, then opens the one before it in ListaPN.
        /// </summary>
        public void PrecedentePN()
        {
            // An unsaved entry, with Id 0, cannot navigate.
            if (PNCorrente == null || PNCorrente.Id == 0) return;
            LibreriaContabilita.Model.Primanota dtR = ListaPN.Where(dati => dati.Id
            == PNCorrente.Id).FirstOrDefault();
            int a = ListaPN.IndexOf(dtR);
            // At the first position nothing happens and nothing is saved.
            if (a != 0)
            {
                // Saving before ModificaPN keeps the edits made to the entry being left.
                SalvaPN();
                a--;
                int idprecedente = ListaPN[a].Id;
                ModificaPN(idprecedente);
            }
        }
        /// <summary>
        /// Saves the current entry, then opens the one after it in ListaPN.
        /// </summary>
        public void SuccessivaPN()
        {
            if (PNCorrente == null || PNCorrente.Id == 0) return;
            LibreriaContabilita.Model.Primanota dtR = ListaPN.Where(dati => dati.Id
            == PNCorrente.Id).FirstOrDefault();
            int a = ListaPN.IndexOf(dtR);
            // Does nothing when the entry is not in the list or is already last.
            if (a != -1 && a < ListaPN.Count - 1)
            {
                SalvaPN();
                a++;
                int idsuccessivo = ListaPN[a].Id;
                ModificaPN(idsuccessivo);
            }
        }

        /// <summary>
        /// Prepares the general panel when it loads. It sets the year and date mode, loads the
        /// icons, applies the layout rules, and then places the focus.
        /// </summary>
        internal void LoadUCPNG()
        {
            ImpostaAnnoData("R");
            UCPNG.bmpDoc.Source = (ImageSource)Libreria.Varie.CaricaImmagine("Pictures.ico");
            UCPNG.bmpCalendario.Source = (ImageSource)Libreria.Varie.CaricaImmagine("calendario.png");
           
            // The layout must be set before the focus is placed, because it can show or hide
            // controls.
            EnabledUCPNG();
            if (PNCorrente != null)
            {
                if (PNCorrente.Id == 0)
                {
                    // For a new entry, a CampoFocusPN of "CA" starts on the causal combo. Any
                    // other value starts on the registration date.
                    if (DgContabilita.CampoFocusPN == "CA") UCPNG.cmbCausale.Focus();
                    else UCPNG.txtDataRegistrazione.Focus();
                }
            }

        }
        //Gestione pannello interno
        private void EnabledUCPNG()
        {
            if (UCPNG != null)
            {
                // All counterpart controls start hidden. Only the VAT-register branch below shows
                // them again, so they stay hidden when the method returns early.
                UCPNG.lblSottoconto.Visibility = Visibility.Collapsed;
                UCPNG.cmbContropartitaConto.Visibility = Visibility.Collapsed;
                UCPNG.lblTipoCF.Visibility = Visibility.Collapsed;
                UCPNG.cmbContropartitaClifor.Visibility = Visibility.Collapsed;
                UCPNG.txtClifor.Visibility = Visibility.Collapsed;
                //Mettere SEMPRE su una variabile di CorePN automatici il SELECTED ITEM DI SOTTO
                UCPNG.cmbContropartitaClifor.SelectedItem = ItemCliforPN;
            }

            // Without an entry, a causal code and a model code, the layout and flags below are
            // left unchanged.
            if (PNCorrente == null) return;
            if (CausaleCorrente == null || string.IsNullOrEmpty(CausaleCorrente.Codice)) return;
            if (ModelloCorrente == null || string.IsNullOrEmpty(ModelloCorrente.Codice)) return;
            // The base height is 341, and each collapsed 28-pixel row gives its space to row 5.
            // Example: no VAT register and no cost centres give 341 + 28 + 28 = 397.
            AltezzaPannello = 341;
            swNuovaPN = true;
            swPartita = true;
            swRegistroIVA = true;
            swRegistroIVACEE = true;
            swCompetenza = true;
            swCentroCosto = false;
            swIndCos = true;
            // The open-item section depends only on GestionePartite "C" at this point. The non-VAT
            // branch can still turn it off.
            if (CausaleCorrente.GestionePartite == "C") swPartita = true; else swPartita = false;

            //CONTROLLO DELLA NOTAZIONE DEL MODELLO CONTABILE 
            //VISIBILITA ELEMENTI DELLA PRIMA NOTA
            //IN BASE AL REGISTRO
            if (string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                // Without a VAT register, the VAT row is collapsed and the VAT and competence
                // flags are turned off.
                UCPNG.grdPN.RowDefinitions[3].Height = new GridLength(0);
                AltezzaPannello += 28;
                swRegistroIVA = false;
                swRegistroIVACEE = false;
                swCompetenza = false;

                if (!string.IsNullOrEmpty(CausaleCorrente.CondizionePagamento) && CausaleCorrente.GestionePartite == "C")
                {
                    // A new entry with no payment code takes the causal's default payment
                    // condition.
                    if (string.IsNullOrEmpty(PNCorrente.CodicePagamento) && PNCorrente.Id == 0) PNCorrente.CodicePagamento = CausaleCorrente.CondizionePagamento;
                    if (!string.IsNullOrEmpty(PNCorrente.CodicePagamento))
                    {
                        Tipipagamenti condizionepagamento =
                           ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                        Tabelle TipoEffetto =
                            ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();

                        // In the non-VAT case only payment conditions whose effect type is "AN"
                        // are kept. Any other code is cleared.
                        if (TipoEffetto.Codice != "AN") PNCorrente.CodicePagamento = null;
                    }
                }
                else
                {
                    PNCorrente.CodicePagamento = null;
                    swPartita = false;
                }
                // With no payment code left, the open-item section is hidden.
                if (string.IsNullOrEmpty(PNCorrente.CodicePagamento)) swPartita = false;

                // The VAT protocols and the competence date are cleared, so a non-VAT entry keeps
                // none left from an earlier causal.
                PNCorrente.ProtocolloIva = null;
                PNCorrente.ProtocolloIvaBis = null;
                PNCorrente.ProtocolloCEEIva = null;
                PNCorrente.ProtocolloCEEIvaBis = null;
                PNCorrente.DataCompetenza = null;

            }
            else
            {

                UCPNG.grdPN.RowDefinitions[3].Height = new GridLength(28);
                PartitaCorrente = new Modellicontabiliconti();
                // The counterpart rules come from the model's first row with TipoRigo "PA".
                PartitaCorrente = ModelloCorrente.ListaConti.Where(dati => dati.TipoRigo == "PA").FirstOrDefault();

                // The competence date shows only for register "V" with CompetenzaIVA "T". From
                // exercise 2019, register "A" always shows it.
                if (ModelloCorrente.RegistroIVA != "V") swCompetenza = false;
                if (CausaleCorrente.CompetenzaIVA != "T") swCompetenza = false;
                if (ModelloCorrente.RegistroIVA == "A" && PNCorrente.Esercizio >= 2019) swCompetenza = true; //In caso di 2019 si aggiunge data registro iva

                // A causal with no CEE sezionale hides the CEE register fields and clears the CEE
                // protocols.
                if (CausaleCorrente.SezionaleIVACEE.IsNullOrZero())
                {
                    swRegistroIVACEE = false;
                    PNCorrente.ProtocolloCEEIva = null;
                    PNCorrente.ProtocolloCEEIvaBis = null;
                }

                // The counterpart is reset when its type does not fit the model row. This happens
                // when the row wants C, F or S and the entry holds G, or when the row wants G and
                // the entry holds anything else. The regex matches any type string that contains
                // C, F or S.
                if ((Regex.IsMatch(PartitaCorrente.TipoConto, "[CFS]") && PNCorrente.TipoContropartita == "G") ||
                      ((PartitaCorrente.TipoConto == "G" && PNCorrente.TipoContropartita != "G")))
                {
                    PNCorrente.Contropartita = null;
                    PNCorrente.TipoContropartita = string.Empty;
                    TipoContropartitaPrecedente = string.Empty;
                    ContropartitaPrecedente = null;
                    CliforCorrente = null;
                    ItemCliforPN = null;
                }

                // Types C, F and S show the customer/supplier picker, and G shows the sub-account
                // picker. Any other type shows neither.
                switch (PartitaCorrente.TipoConto)
                {
                    case "C":
                    case "F":
                    case "S":
                        UCPNG.lblTipoCF.Visibility = Visibility.Visible;
                        UCPNG.cmbContropartitaClifor.Visibility = Visibility.Visible;
                        UCPNG.txtClifor.Visibility = Visibility.Visible;
                        UCPNG.lblTipoCF.Content = LibreriaContabilita.MovimentiContabili.DescrizioneTipoConto(PartitaCorrente.TipoConto);
                        UCPNG.cmbContropartitaClifor.SelectedItem = ItemCliforPN;
                        ImpostaRicercaClifor(); //Opzione di ricerca CLIENTI/FORNITORI per caso di PN senza richiamo da un modello della causale
                        break;
                    case "G":
                        UCPNG.lblSottoconto.Visibility = Visibility.Visible;
                        UCPNG.cmbContropartitaConto.Visibility = Visibility.Visible;
                        break;
                    default:
                        break;
                }
            }

            //VISIBILITA DELEMENTI DEL DOCUMENTO
            if (CausaleCorrente.swCentroCosti == true)
            {
                swCentroCosto = true;
                UCPNG.grdDocumento.RowDefinitions[1].Height = new GridLength(28);
                UCPNG.grdPN.RowDefinitions[4].Height = new GridLength(140);
            }
            else
            {
                UCPNG.grdDocumento.RowDefinitions[1].Height = new GridLength(0);
                UCPNG.grdPN.RowDefinitions[4].Height = new GridLength(112);
                AltezzaPannello += 28;
            }


            UCPNG.grdPN.RowDefinitions[5].Height = new GridLength(AltezzaPannello);
            // The panel is redrawn only while an entry is being edited.
            if (swModifica) DisegnaPannello();
        }

        /// <summary>
        /// Checks the registration date. It returns false at the first rule that fails and shows a
        /// message for it. When the date passes, it also sets DataCompetenza, DataRegistroIva and
        /// the liquidation data.
        /// </summary>
        internal bool ctrDataRegistrazione()
        {
            // Clears any message left from an earlier check.
            VisualizzaMessaggio(string.Empty, "T", "");

            // The date must come after the last stamped journal date of the exercise.
            if (PNCorrente.DataRegistrazione <= LibreriaContabilita.DataAccess.MovimentiProvider.GetUltimoBollato(PNCorrente.Esercizio))
            {
                VisualizzaMessaggio("Data registrazione inferiore " + Environment.NewLine + "alla data ultimo giornale bollato", "T", "E");
                return false;
            }
            // The year must be the exercise or the one after it. Example: for exercise 2023, a
            // 2022 date fails here and a 2025 date asks for a rollover.
            if (PNCorrente.DataRegistrazione.Year < PNCorrente.Esercizio)
            {
                VisualizzaMessaggio("Data registrazione incompatibile con esercizio", "T", "E");
                return false;
            }
            if (PNCorrente.DataRegistrazione.Year > PNCorrente.Esercizio + 1)
            {
                VisualizzaMessaggio("Eseguire ribaltamento", "T", "E");
                return false;
            }
            if (AttivitaCorrente.DataFineAttivita != null && PNCorrente.DataRegistrazione > AttivitaCorrente.DataFineAttivita)
            {
                VisualizzaMessaggio("Azienda con attivita' cessata", "T", "E");
                return false;
            }
            if (AziendaCorrente.StudioFineRapporto != null && PNCorrente.DataRegistrazione > AziendaCorrente.StudioFineRapporto)
            {
                VisualizzaMessaggio("Cessato rapporto con l'azienda", "T", "E");
                return false;
            }
            // Checks that module 2 is active on the registration date.
            if (Libreria.Varie.controlloattivazionemodulo(2, PNCorrente.DataRegistrazione) == false)
            {
                VisualizzaMessaggio("Modulo scaduto", "T", "E");
                return false;
            }

            // When the year differs from the exercise, the user is warned. Only the setting "B"
            // blocks the date; any other non-empty value just warns.
            if (!string.IsNullOrEmpty(DgContabilita.EsercizioDataRegistrazione) && PNCorrente.DataRegistrazione.Year != PNCorrente.Esercizio)
            {
                MessageBox.Show("Data registrazione diversa da esercizio", Libreria.InfoGlobali.TitoloMessaggio,
                     MessageBoxButton.OK, MessageBoxImage.Error);
                if (DgContabilita.EsercizioDataRegistrazione == "B") return false;
            }

            DateTime dt1, dt2;
            // CalcoloPeriodoSolare gives the bounds of the exercise period, and the date must fall
            // within them.
            LibreriaContabilita.Varie.CalcoloPeriodoSolare(PNCorrente.Esercizio, out dt1, out dt2, true);
            if (PNCorrente.DataRegistrazione < dt1 || PNCorrente.DataRegistrazione > dt2)
            {
                VisualizzaMessaggio("Data registrazione incompatibile con esercizio", "T", "E");
                return false;
            }

            // sw marks the cases where the default rule applies, in which the competence date is
            // the registration date.
            bool sw = false;
            if (ModelloCorrente != null && CausaleCorrente != null)
            {
                if (PNCorrente.DataDocumento != null && PNCorrente.DataRicezioneDocumento != null)
                {

                    // A late purchase invoice must meet all of these: purchase register, a
                    // sezionale without VAT on cash, a model that is not ISC or PSF, a
                    // registration year after 2017, and a document dated in the previous year.
                    if ((ModelloCorrente.RegistroIVA == "A" && SezionaleCorrente.swIvaPerCassa == false && ModelloCorrente.TipoModello != "ISC"
                          && ModelloCorrente.TipoModello != "PSF" && PNCorrente.DataRegistrazione.Year > 2017)
                        && PNCorrente.DataDocumento.Value.Year == PNCorrente.DataRegistrazione.Year - 1)
                    {
                        // The cutoff is 30 April of the registration year. Past it, the default
                        // competence rule applies.
                        DateTime dt = new DateTime(PNCorrente.DataRegistrazione.Year, 04, 30);
                        if (PNCorrente.DataRegistrazione <= dt)
                        {
                            if (PNCorrente.DataRicezioneDocumento.Value.Year < PNCorrente.DataRegistrazione.Year - 1
                                || PNCorrente.DataRicezioneDocumento.Value.Year > PNCorrente.DataRegistrazione.Year)
                                MessageBox.Show("Data ricezione documento errata", Libreria.InfoGlobali.TitoloMessaggio,
                                    MessageBoxButton.OK, MessageBoxImage.Error);
                            else
                            {

                                // Example: registration 15 Mar 2024 and receipt 28 Dec 2023 give
                                // DataCompetenza 31 Dec 2023. A receipt in 2024 leaves the
                                // competence date unchanged.
                                if (PNCorrente.DataRicezioneDocumento.Value.Year != PNCorrente.DataRegistrazione.Year)
                                    PNCorrente.DataCompetenza = new DateTime(PNCorrente.DataRegistrazione.Year - 1, 12, 31);
                            }

                            // A previous-year competence needs a causal with deferred VAT.
                            // Otherwise the user is only warned, and the date is still accepted.
                            if (PNCorrente.DataCompetenza.Value.Year != PNCorrente.DataRegistrazione.Year
                                && (CausaleCorrente.swIvaDifferita == false || CausaleCorrente.swIvaDifferita == null))
                                MessageBox.Show("Utilizzare una causale con l'opzione IVA differita", Libreria.InfoGlobali.TitoloMessaggio,
                                         MessageBoxButton.OK, MessageBoxImage.Error);
                        }
                        else { sw = true; }
                    }
                    else { sw = true; }
                    if (sw)
                    {
                        if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && CausaleCorrente.CompetenzaIVA != "T")
                        {
                            // From exercise 2019, causals on the purchase register keep the
                            // competence date as entered.
                            if (!(PNCorrente.Esercizio >= 2019 && CausaleCorrente.RegistroIVA == "A"))
                                PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
                        }
                    }
                }
                else { sw = true; }
                // This also covers entries that lack a document or receipt date, for which the
                // late-invoice rule is skipped.
                if (sw)
                {
                    if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && CausaleCorrente.CompetenzaIVA != "T")
                    {
                        if (!(PNCorrente.Esercizio >= 2019 && CausaleCorrente.RegistroIVA == "A"))
                            PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
                    }
                }
                // DataRegistroIva is set only when a model and a causal are present, after the
                // competence date is final.
                DataRegistroIva();
            }
            // The liquidation data is read only when every date rule has passed.
            LetturaLiquidazione();
            return true;
        }

        /// <summary>
        /// With no receipt date, purchase-register causals from 2019 take the competence date and
        /// all others take the registration date. With a receipt date, the competence date is
        /// always used.
        /// </summary>
        private void DataRegistroIva() //Impostazione data registro iva causale
        {
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {

                if (PNCorrente.DataRicezioneDocumento.IsNullOrZero())
                {
                    if (PNCorrente.Esercizio >= 2019 && CausaleCorrente.RegistroIVA == "A") PNCorrente.DataRegistroIva = PNCorrente.DataCompetenza;
                    else PNCorrente.DataRegistroIva = PNCorrente.DataRegistrazione;
                }

                else PNCorrente.DataRegistroIva = PNCorrente.DataCompetenza;


            }

        }

        /// <summary>
        /// Asks for an integer of up to six digits. An empty or zero answer leaves the entry number
        /// unchanged.
        /// </summary>
        internal void CambioNumeroPrimaNota()
        {
            Controlli.InputBox inpbox = new Controlli.InputBox("Imputare numero di prima nota", Controlli.TipoTexbox.NUMERO_INT, 6);
            inpbox.ShowDialog();
            int valore = 0;
            if (!string.IsNullOrEmpty(inpbox.Valore.ToString())) valore = inpbox.ValoreIntero;
            if (valore != 0) PNCorrente.NumeroRegistrazione = valore;
        }
    }
}
