/*
 * Validates the causale chosen for the current prima nota registration and applies its effects: it
 * checks the causale against the company's VAT rules, assigns the counterparty and VAT protocol
 * numbers, and checks for an existing VAT settlement. ctrCausale drives the work. It hands back
 * the protocol of a replaced causale, snapshots the new one in CausalePrecedente, loads
 * ModelloCorrente and the sezionali, then calls LetturaLiquidazione and ControlloLiquidazione.
 * LetturaLiquidazione uses ImpostaMeseLiquidazione to turn a date into a settlement month.
 * ctrClifor, ctrSottoconto and FocusCausale check the counterparty fields or move the focus to the
 * next one.
 */
using System;
using System.Linq;
using System.Timers;
using System.Windows;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using ClientiFornitori = GestioneAnagrafica.Model.ClientiFornitori;
using Primanota.DataAccess;
using Primanota.Model;
using static LibreriaContabilita.DataAccess.Provider;
using System.Windows.Controls;

namespace Primanota.VVModel
{
    /// <summary>
    /// Classe finalizzata alla definizione delle proprietà ed azioni 
    /// eseguibili in interazione con la registrazione corrente
    /// </summary>
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Metodo per la gestione delle informazioni collegate 
        /// alla causale ivi compresa la generazione del protocollo
        /// inoltre verifico la differenza fra le causali nei due 
        /// diversi controlli
        /// </summary>
        /// <returns></returns>
        internal bool ctrCausale()
        {
            // Stays true until ControlloLiquidazione is called; every earlier failure returns
            // false directly.
            var totExe = true;
            // Clears any previous message before the checks start, so a passing run leaves no
            // stale error on screen.
            VisualizzaMessaggio(string.Empty, "T", "");
            if (PNCorrente == null) return true;
            Modellicontabiliconti partita;

            // Runs only when the causale has changed since the last call and the registration
            // already holds a protocol drawn from the old causale's sezionale; that number must be
            // handed back before a new one is drawn.
            if (CausalePrecedente != null && (CausaleCorrente == null ||
                 CausalePrecedente.Id != CausaleCorrente.Id) &&
                 !FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva) && !FunzioniNumeriche.IsNullOrZero(CausalePrecedente.SezionaleIVA))
            {
                // The old causale's model tells which VAT register the old protocol came from.
                var modelloPrecedente = ArchiviProvider.LeggiModelloCausale(CausalePrecedente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                var tipoRegistro = string.Empty;

                if (!string.IsNullOrEmpty(modelloPrecedente.RegistroIVA))
                {
                    // Maps the register letter to the numbering key used by Varie; any other
                    // letter leaves the key empty.
                    switch (modelloPrecedente.RegistroIVA)
                    {
                        case "A": tipoRegistro = "PROTA";
                            break;
                        case "V": tipoRegistro = "PROTV";
                            break;
                        case "C": tipoRegistro = "PROTC";
                            break;
                    }

                    // Passes the old sezionale and the protocol value to Varie.ScalaNumerazione so
                    // the numbering for that register is updated for the dropped number.
                    Varie.ScalaNumerazione(tipoRegistro, AziendaCorrente.Codice, AttivitaCorrente.Codice,
                                          PNCorrente.Esercizio, CausalePrecedente.SezionaleIVA!.Value, "", PNCorrente.ProtocolloIva!.Value);
                    if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloCEEIva) && !FunzioniNumeriche.IsNullOrZero(CausalePrecedente.SezionaleIVACEE))
                    {
                        // The CEE protocol is always numbered under the "PROTV" key, whatever the
                        // main register is.
                        const string tipoRegistroCEE = "PROTV";
                        Varie.ScalaNumerazione(tipoRegistroCEE, AziendaCorrente.Codice, AttivitaCorrente.Codice,
                                              PNCorrente.Esercizio, CausalePrecedente.SezionaleIVACEE.Value, "", PNCorrente.ProtocolloCEEIva.Value);
                    }
                    // Clearing both protocols lets the numbering block further down assign fresh
                    // numbers for the new causale.
                    PNCorrente.ProtocolloIva = null;
                    PNCorrente.ProtocolloCEEIva = null;
                }

            }
            // Reset before the null check so that, after an empty causale, the next call does not
            // try to give back a protocol again.
            CausalePrecedente = null;
            if (CausaleCorrente == null)
            {
                VisualizzaMessaggio("Causale obbligatoria", "T", "E");
                return false;
            }
            // Keeps a property copy instead of the reference, so later edits to CausaleCorrente do
            // not change the snapshot used to detect a change on the next call.
            CausalePrecedente = new Causalicontabili();
            GestioneDB.CopiaProprieta(CausaleCorrente, CausalePrecedente);
            PNCorrente.IdCausaleContabile = CausaleCorrente.Id;
            ModelloCorrente = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            // Starts from empty sezionali so that later reads such as swIvaPerCassa or
            // IdCentroCosto work on an object even when the model has no VAT register.
            SezionaleCorrente = new Sezionaliiva();
            SezionaleCorrenteCEE = new Sezionaliiva();
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                var tipoRegistro = ModelloCorrente.RegistroIVA;
                SezionaleCorrente = ArchiviProvider.GetSezionaleIva(tipoRegistro, CausaleCorrente.SezionaleIVA!.Value);
                // The CEE sezionale is always looked up in register "V", and only when the causale
                // names one.
                const string tipoRegistroCEE = "V";
                if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE))
                {
                    SezionaleCorrenteCEE = ArchiviProvider.GetSezionaleIva(tipoRegistroCEE, CausaleCorrente.SezionaleIVACEE!.Value);
                }
            }
            // The activity's VAT regime and the causale's competence must agree for sales-register
            // models; the next check covers the reverse case.
            if (DatiAnnuali.RegimeIVA == "V" && CausaleCorrente.CompetenzaIVA != "T" && ModelloCorrente.RegistroIVA == "V")
            {
                VisualizzaMessaggio(
                    "Attività con regime iva autotrasporto" + Environment.NewLine + "causale non corretta", "T", "E");
                // For the two listed licence codes the error is shown but processing goes on.
                if (InfoGlobali.LicenzaUso != "332" && InfoGlobali.LicenzaUso != "9995") return false;
            }
            if (DatiAnnuali.RegimeIVA != "V" && CausaleCorrente.CompetenzaIVA == "T" && ModelloCorrente.RegistroIVA == "V")
            {
                VisualizzaMessaggio(
                    "Attività con regime iva diverso da autotrasporto" + Environment.NewLine + "causale non corretta",
                    "T", "E");
                if (InfoGlobali.LicenzaUso != "332" && InfoGlobali.LicenzaUso != "9995") return false;
            }
            // IVA movements must fall in the registration's own year unless StatoSocieta is 3 or
            // PeriodoContabilitaInizio is 0.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) &&
                PNCorrente.DataRegistrazione.Year != PNCorrente.Esercizio &&
                AziendaCorrente.StatoSocieta != 3 && AziendaCorrente.PeriodoContabilitaInizio != 0)
            {
                VisualizzaMessaggio("Impossibile registrare movimenti iva in esercizio diverso", "T", "E");
                return false;
            }
            // An IVA model needs at least one "PA" row, which supplies the counterparty.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "PA").Count() == 0)
            {
                VisualizzaMessaggio("Causale formalmente errata", "T", "E");
                return false;
            }
            // Only the first "PA" row is checked; an empty TipoConto on it makes the causale
            // invalid.
            partita = ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "PA").FirstOrDefault();
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) && ModelloCorrente.ListaConti.Where(x => x.TipoRigo == "PA").Count() != 0 &&
                  partita.TipoConto == string.Empty)
            {
                VisualizzaMessaggio("Causale formalmente errata", "T", "E");
                return false;
            }
            // Purchase documents dated the previous year and registered by 30 April of the current
            // year are checked for deferred VAT. For example, a document of 15 Dec 2023 registered
            // on 10 Apr 2024 enters the block, but one registered on 5 May 2024 does not.
            var data = new DateTime(PNCorrente.DataRegistrazione.Year, 4, 30);
            if (PNCorrente.DataDocumento.HasValue && PNCorrente.DataRegistrazione <= data &&
              ModelloCorrente.RegistroIVA == "A" && PNCorrente.Esercizio > 2017
              && PNCorrente.DataDocumento.Value.Year != PNCorrente.DataRegistrazione.Year
              && ModelloCorrente.TipoModello != "ISC" && ModelloCorrente.TipoModello != "PSF"
              && SezionaleCorrente.swIvaPerCassa != true
              && PNCorrente.DataDocumento.Value.Year == PNCorrente.DataRegistrazione.Year - 1)
            {
                // Defaults the competence date to the registration date first, so a registration
                // with no competence date passes the year comparison below.
                if (!PNCorrente.DataCompetenza.HasValue && CausaleCorrente.CompetenzaIVA != "T" && !string.IsNullOrEmpty(ModelloCorrente.RegistroIVA)) PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
                // A competence date in a different year from the registration (for example 31 Dec
                // 2023 for a 2024 registration) is allowed only with a deferred-VAT causale.
                if (PNCorrente.DataCompetenza.Value.Year != PNCorrente.DataRegistrazione.Year
                    && CausaleCorrente.swIvaDifferita != true)
                {
                    MessageBox.Show("Utilizzare una causale con l'opzione IVA differita",
                      InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                      MessageBoxImage.Error);
                    return false;
                }
            }
            EnabledUCPNG();
            // The competence default must be set before LetturaLiquidazione, which picks the
            // settlement period from DataCompetenza.
            if (!PNCorrente.DataCompetenza.HasValue && CausaleCorrente.CompetenzaIVA != "T" && !string.IsNullOrEmpty(ModelloCorrente.RegistroIVA)) PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
            LetturaLiquidazione();
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                #region Protocolli
                // The counterparty type comes from PartitaCorrente. Its IdScheda fills
                // Contropartita only when the registration has none yet, so a value already typed
                // is kept.
                PNCorrente.TipoContropartita = PartitaCorrente.TipoConto;
                if (!FunzioniNumeriche.IsNullOrZero(PartitaCorrente.IdScheda) && FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita))
                    PNCorrente.Contropartita = PartitaCorrente.IdScheda;
                // When nothing was found, the values from the previous registration are proposed,
                // unless DgContabilita.swNonProporreClifor is set.
                if (string.IsNullOrEmpty(PNCorrente.TipoContropartita) && DgContabilita.swNonProporreClifor != true)
                {
                    PNCorrente.TipoContropartita = TipoContropartitaPrecedente;
                }
                if (FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita) && DgContabilita.swNonProporreClifor != true)
                {
                    PNCorrente.Contropartita = ContropartitaPrecedente;
                }
                // A type other than C, F, S or G leaves ItemCliforPN as this empty object.
                ItemCliforPN = new ClientiFornitori();
                switch (PNCorrente.TipoContropartita)
                {
                    case "C":
                    case "F":
                    case "S":
                        if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita))
                        {
                            // Customers, suppliers and "S" types are found in
                            // ListaClientiFornitori. If the id is not in the list, FirstOrDefault
                            // returns null.
                            ItemCliforPN =
                                ListaClientiFornitori.Where(dati => dati.Id == PNCorrente.Contropartita)
                                    .FirstOrDefault();
                            LeggiClifor(PNCorrente.Contropartita!.Value);
                            // A null PartitaIva is replaced by an empty string so later reads of
                            // the VAT number need no null check.
                            if (ItemCliforPN.PartitaIva == null) ItemCliforPN.PartitaIva = string.Empty;
                        }
                        else
                        {
                            // With no counterparty id, the combo is cleared instead of showing the
                            // empty object.
                            ItemCliforPN = null;
                        }
                        UCPNG.cmbContropartitaClifor.SelectedItem = ItemCliforPN;
                        break;
                    case "G":
                        // General-ledger counterparties are found in ListaSottoconti. If no row
                        // matches, SottocontoCorrente is set to null.
                        if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita))
                            SottocontoCorrente =
                              ListaSottoconti.Where(dati => dati.Id == PNCorrente.Contropartita)
                                  .FirstOrDefault();
                        break;
                }
                string tipoRegistro = string.Empty;
                switch (ModelloCorrente.RegistroIVA)
                {
                    case "A": tipoRegistro = "PROTA";
                        break;
                    case "V": tipoRegistro = "PROTV";
                        break;
                    case "C": tipoRegistro = "PROTC";
                        break;
                }
                // A new protocol is drawn only when the registration has none and the sezionale
                // does not have swNumerazioneProtocollo set. The true argument is passed through
                // to Varie.GetNumerazione, and the Bis part is cleared to go with the new number.
                if (FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva) && SezionaleCorrente.swNumerazioneProtocollo != true)
                {
                    PNCorrente.ProtocolloIva = Varie.GetNumerazione(tipoRegistro, AziendaCorrente.Codice, AttivitaCorrente.Codice,
                                   PNCorrente.Esercizio, CausaleCorrente.SezionaleIVA.Value, "", true);
                    PNCorrente.ProtocolloIvaBis = null;
                }
                // Same rule for the CEE protocol, drawn from the CEE sezionale under "PROTV".
                if (FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE) == false &&
                    FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloCEEIva) &&
                    SezionaleCorrenteCEE.swNumerazioneProtocollo != true)
                {
                    const string tipoRegistroCEE = "PROTV";
                    PNCorrente.ProtocolloCEEIva = Varie.GetNumerazione(tipoRegistroCEE, AziendaCorrente.Codice, AttivitaCorrente.Codice,
                                   PNCorrente.Esercizio, CausaleCorrente.SezionaleIVACEE.Value, "", true);
                    PNCorrente.ProtocolloCEEIvaBis = null;
                }
                // For sales, an empty document number takes the protocol number as bridator value.
                if (ModelloCorrente.RegistroIVA == "V" && string.IsNullOrEmpty(PNCorrente.NumeroDocumento) && !FunzioniNumeriche.IsNullOrZero(PNCorrente.ProtocolloIva))
                    PNCorrente.NumeroDocumento = PNCorrente.ProtocolloIva!.Value.ToString().Trim();
                #endregion
            }
            else
            {
                // Models without a VAT register carry no counterparty, so values left from an
                // earlier causale are cleared.
                PNCorrente.TipoContropartita = string.Empty;
                PNCorrente.Contropartita = null;
            }
            // Only purchase-register models leave an empty document date empty; every other model
            // takes the registration date.
            if (ModelloCorrente.RegistroIVA != "A" && PNCorrente.DataDocumento == null)
                PNCorrente.DataDocumento = PNCorrente.DataRegistrazione;
            // Each non-zero cost-centre, contract and site id in the sezionale overwrites the
            // registration's value; zero or null ids leave the current value as it is.
            if (CausaleCorrente.swCentroCosti == true)
            {
                if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCentroCosto))
                    PNCorrente.IdCentrocosto = SezionaleCorrente.IdCentroCosto;
                if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdAppaltoCommessa))
                    PNCorrente.IdAppaltoCommessa = SezionaleCorrente.IdAppaltoCommessa;
                if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCantiere)) PNCorrente.IdCantiere = SezionaleCorrente.IdCantiere;
            }
            else
            {
                // A causale without cost centres must not keep ids from a previous causale.
                PNCorrente.IdCentrocosto = null;
                PNCorrente.IdAppaltoCommessa = null;
                PNCorrente.IdCantiere = null;
            }

            #region controllo ivaD per cassa su riga iva a tutti i costi
            ctrCriterioCassa();
            #endregion
            // The flag is only ever set here, never cleared, so a blocked protocol stays blocked
            // if the causale is changed later.
            if (CausaleCorrente.swBloccoProtocollo == true) PNCorrente.swProtocolloBloccato = true;
            // Only this step can still change the result after all the checks above have passed.
            totExe = ControlloLiquidazione(totExe);
            return totExe;
        }

        /// <summary>
        /// Lettura della liquidazione IVA
        /// </summary>
        private void LetturaLiquidazione()
        {
            // The period defaults to the competence date. For cash-basis cases it is replaced
            // below by the registration date.
            var datacompetenza = PNCorrente.DataCompetenza;
            var controllo = false;
            // Both values are reset first, so a registration outside any settlement period ends
            // with no settlement and the flag off.
            PNCorrente.swLiquidazioneIva = false;
            LiquidazioneIVA = null;
            // A VAT model with a competence date is checked against the settlement period of that
            // date.
            if (ModelloCorrente != null && !string.IsNullOrEmpty(ModelloCorrente.RegistroIVA) &&
                !FunzioniNumeriche.IsNullOrZero(PNCorrente.DataCompetenza)) controllo = true;
            // Causali with a CausaleIncassoPagamento are checked by registration date. This
            // applies when the causale has no register, or has register A or V on a cash-basis
            // sezionale.
            if (CausaleCorrente != null && SezionaleCorrente != null && !string.IsNullOrEmpty(CausaleCorrente.CausaleIncassoPagamento) &&
               (string.IsNullOrEmpty(CausaleCorrente.RegistroIVA) || ((CausaleCorrente.RegistroIVA == "A" || CausaleCorrente.RegistroIVA == "V") && SezionaleCorrente.swIvaPerCassa == true)))
            {
                datacompetenza = PNCorrente.DataRegistrazione;
                controllo = true;
            }
            if (controllo)
            {
                // The non-null assertion holds because controllo is only true with a competence
                // date set or after the registration date has been assigned.
                var mese = ImpostaMeseLiquidazione(datacompetenza!.Value);
                var anno = datacompetenza.Value.Year;
                LiquidazioneIVA = provider.LeggiLiquidazione(PNCorrente.IdAzienda, anno, mese);
            }
            // A settlement counts as sent only when it has a NumeroInvio; a record with no
            // NumeroInvio leaves the flag false.
            if (LiquidazioneIVA != null && !FunzioniNumeriche.IsNullOrZero(LiquidazioneIVA.NumeroInvio))
                PNCorrente.swLiquidazioneIva = true;
        }

        /// <summary>
        /// Metodo per la definizione del mese di liquidazione corretto nel caso di periodicità diversa da mensile
        /// </summary>
        /// <param name="datacompetenza"></param>
        /// <returns></returns>
        private int ImpostaMeseLiquidazione(DateTime datacompetenza)
        {
            var mese = 0;
            // Also refreshes DatiAnnuali for the registration's year as a side effect; First
            // throws if the activity has no entry for that year.
            DatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(dati => dati.Anno == PNCorrente.Esercizio).First();
            // Monthly periods use the month itself. Quarterly periods use the quarter's last
            // month, so 14 May gives 6. Annual periods use 1, and any other code gives 0.
            switch (DatiAnnuali.PeriodicitaIva)
            {
                case "M":
                    mese = datacompetenza.Month;
                    break;
                case "T":
                    switch (datacompetenza.Month)
                    {
                        case 1:
                        case 2:
                        case 3:
                            mese = 3;
                            break;
                        case 4:
                        case 5:
                        case 6:
                            mese = 6;
                            break;
                        case 7:
                        case 8:
                        case 9:
                            mese = 9;
                            break;
                        case 10:
                        case 11:
                        case 12:
                            mese = 12;
                            break;
                    }
                    break;
                case "A":
                    mese = 1;
                    break;
            }
            return mese;
        }

        /// <summary>
        /// Metodo per la gestione del controllo della liquidazione
        /// </summary>
        /// <param name="esito"></param>
        private bool ControlloLiquidazione(bool esito)
        {
            // Does nothing without a settlement record, so the incoming result is returned
            // unchanged.
            if (LiquidazioneIVA != null && PNCorrente != null && CausaleCorrente != null)
            {
                // A settlement not yet sent, or a sent one before 2017, only asks for
                // confirmation. No is the default button, and choosing it makes the check fail.
                if (PNCorrente.swLiquidazioneIva == false || PNCorrente.swLiquidazioneIva == true && PNCorrente.Esercizio < 2017)
                {
                    if (MessageBox.Show("ATTENZIONE !! risulta una liquidazione nel periodo di riferimento, Continuo? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
                        MessageBoxResult.No) esito = false;
                }
                // Recomputed here, so a sent settlement blocks only from 2017 on and not for
                // causali flagged swCausaleSemplificati. For example, a sent 2024 settlement gives
                // true, and the registration is refused.
                PNCorrente.swLiquidazioneIva = (!FunzioniNumeriche.IsNullOrZero(LiquidazioneIVA.NumeroInvio) && PNCorrente.Esercizio >= 2017
                                               && CausaleCorrente.swCausaleSemplificati != true);

                if (PNCorrente.swLiquidazioneIva == true)
                {
                    MessageBox.Show("ATTENZIONE !! risulta un invio della liquidazione IVA", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    esito = false;
                }
            }
            return esito;
        }

        /// <summary>
        /// Metodo pr la gestione del focus di default nel caso di modello con IVA
        /// </summary>
        internal void FocusCausale()
        {
            // IVA models move the focus to the counterparty combo that matches the partita type,
            // account or customer/supplier.
            if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
            {
                if (PartitaCorrente.TipoConto == "G")
                    UCPNG.cmbContropartitaConto.Focus();
                else
                    UCPNG.cmbContropartitaClifor.Focus();
            }
            else
            {
                // Without VAT, the focus jumps to the additional description when
                // DgContabilita.swSaltaCampiNonObbligatori is set; otherwise it goes to the
                // document date.
                if (DgContabilita.swSaltaCampiNonObbligatori == true)
                    UCPNG.txtDescrizioneAggiuntiva.Focus();
                else
                    UCPNG.txtDataDocumento.Focus();
            }
        }

        /// <summary>
        /// metodo riguardante i controlli da eseguire sulla contropartita
        /// in funzione del tipo di conto e dei flag della causale collegati al registro iva
        /// </summary>
        /// <returns></returns>
        internal bool ctrClifor()
        {
            VisualizzaMessaggio(string.Empty, "T", "");
            if (PNCorrente == null || CausaleCorrente == null) return true;
            // The counterparty is mandatory unless the causale's own register is "C". This uses
            // CausaleCorrente.RegistroIVA, not the model's register.
            if (FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita) && CausaleCorrente.RegistroIVA != "C")
            {
                VisualizzaMessaggio("Anagrafica obbligatoria", "T", "E");
                return false;
            }
            // Loading the counterparty refreshes its details for the registration.
            if (!FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita)) LeggiClifor(PNCorrente.Contropartita!.Value);
            return true;

        }

        /// <summary>
        /// metodo riguardante i controlli da eseguire sul sottoconto
        /// </summary>
        /// <returns></returns>
        internal bool ctrSottoconto()
        {
            VisualizzaMessaggio(string.Empty, "T", "");
            if (PNCorrente == null) return true;
            else if (FunzioniNumeriche.IsNullOrZero(PNCorrente.Contropartita))
            {
                VisualizzaMessaggio("Sottoconto obbligatorio", "T", "E");
                return false;
            }
            // First throws if the id is not in ListaSottoconti, so the account must come from that
            // list.
            SottocontoCorrente = ListaSottoconti.Where(dati => dati.Id == PNCorrente.Contropartita).First();
            return true;
        }
    }
}
