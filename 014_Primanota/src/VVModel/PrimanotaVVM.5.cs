/*
 * Handles closing a journal entry and the work around it: finding or creating the customer or
 * supplier for imported data, opening a linked warehouse movement or an electronic invoice XML,
 * and finishing the registration. Esci and FineConto set swFine and call ChiudiRegistrazione. That
 * either hands the entry to the Intrastat page or runs FineRegistrazione. FineRegistrazione runs
 * the closing steps only when ChiusuraRegistrazione validates and saves the entry.
 * GestioneEsciFine then may update the customer or supplier's e-invoice defaults. It either
 * prepares the next entry or closes the page. All of these methods share PNCorrente,
 * CausaleCorrente, CliforCorrente and VVMFE, so the order in which they are set and cleared
 * matters.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Libreria.GestioneTabelle;
using static Libreria.PartiteAperte;
using Primanota.DataAccess;
using Primanota.Model;
using Primanota.Schermate;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Main;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using static LibreriaContabilita.DataAccess.ArchiviProvider;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.VVModel;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM:ZENRELORModel
    {
        /// <summary>
        /// Data access for customer and supplier records: reading by Id, inserting new ones and
        /// saving e-invoice defaults.
        /// </summary>
        private PrimanotaProvider provider;
        public LibreriaMagazzino.Model.Movimentimagazzino Movimento { get; set; }
        public LibreriaMagazzino.Model.Documentimagazzino DocumentoMagazzino { get; set; }

        public ObservableCollection<LibreriaMagazzino.Model.Documentimagazzino> ListaDocumentiMagazzino { get; set; }
        public Aziende AziendaCorrente { get; set; }
        public LibreriaContabilita.Model.Primanota PNCorrente { get; set; }
        public Causalicontabili CausaleCorrente { get; set; }
        public Modellicontabili ModelloCorrente { get; set; }
        public Clifor CliforCorrente { get; set; }
        /// <summary>
        /// Set from the closed entry in GestioneEsciFine just before Aggiungi is called, together
        /// with AnnoRegistrazionePrecedente and DataPrecedente.
        /// </summary>
        public int IdCausaleCollegata { get; set; }
        public int AnnoRegistrazionePrecedente { get; set; }
        public DateTime DataPrecedente { get; set; }
        /// <summary>
        /// Open item linked to the entry. When it is null or has Id 0, ChiusuraRegistrazione runs
        /// ctrAnticipi; otherwise it only keeps its payment type in step.
        /// </summary>
        public Partite PartitaAperta { get; set; }
        /// <summary>
        /// When true, ChiudiRegistrazione opens the Intrastat page instead of calling
        /// FineRegistrazione.
        /// </summary>
        public bool swtabIntra { get; set; }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<LibreriaContabilita.Model.Primanota> ListaPN { get; set; }
        public ObservableCollection<Tipipagamenti> ListaCondizioniPagamento { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
        public ObservableCollection<Tabelle> ListaSettoriAttivita { get; set; }

        public string PercorsoFile { get; set; }
        public bool swSpesometro { get; set; }
        public bool swModifica { get; set; }
        /// <summary>
        /// FineConto sets this to true and Esci sets it to false. GestioneEsciFine starts a new
        /// entry only when it is true and swModifica is false. The e-invoice branch forces it back
        /// to false.
        /// </summary>
        public bool swFine { get; set; }
        public bool swFE { get; set; }
        /// <summary>
        /// Expected to be "Acquisti" or "Vendita", which picks the purchase or sales defaults in
        /// GestioneEsciFine. Any other value leaves the customer or supplier unchanged.
        /// </summary>
        public string TipoCausaleFE { get; set; }

        private FatturazioneElettronicaProvider ProviderFE { get; set; }
        public FatturazioneElettronicaVVM VVMFE { get; set; }
        /// <summary>
        /// Stack of pages that InfoPage pushes onto and pops from when the movement page is shown
        /// or closed.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// All three outputs are always assigned. If idclifor matches no entry in
        /// ListaClientiFornitori, the code stays 0 and both objects stay empty. The sector code is
        /// null when no sector matches the record's IdSettoreAttivita.
        /// </summary>
        private void LeggiPNClifor(int? idclifor, out int codiceclifor,out CliforExport cliente,out Primanota.Model.Anagrafica anagraficaCliente)
        {
            cliente = new CliforExport();
            anagraficaCliente = new Primanota.Model.Anagrafica();
            codiceclifor = 0;
            var clifor = ListaClientiFornitori.Where(dati => dati.Id == idclifor).FirstOrDefault();

            if (clifor != null)
            {
                codiceclifor = clifor.Codice;

                cliente.Codice = clifor.Codice;
                cliente.CondizionePagamento = clifor.CondizionePagamento;
                cliente.SettoreAttivita = ListaSettoriAttivita.Where(dati => dati.Id == clifor.IdSettoreAttivita).FirstOrDefault()?.Codice;
                cliente.TipoBlackList = clifor.TipoBlackList;
                cliente.swSchedaRiepilogativa = clifor.swSchedaRiepilogativa;
                cliente.swSpesometro = clifor.swSpesometro;
                cliente.swSplitPayment = clifor.swSplitPayment;
                cliente.swInvioDatiFatture = clifor.swInvioDatiFatture;
                // The registry record is read by IdAnagrafica and copied property by property into
                // this module's own Anagrafica type.
                GestioneAnagrafica.Model.Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);
                GestioneDB.CopiaProprieta(anagrafica, anagraficaCliente);
            }
        }
        /// <summary>
        /// Sets CliforCorrente by matching on tax code first, then VAT number, then company name,
        /// taking the first list entry at each step. Empty tax code or VAT number skips that step.
        /// A match reloads the full record from the provider and stops; only when all three fail is
        /// a new record created.
        /// </summary>
        private void RicercaClifor(CliforExport cliforexport, Primanota.Model.Anagrafica anagrafica)
        {
            CliforCorrente = new Clifor();
            Primanota.Model.Anagrafica anagraficanew = new Primanota.Model.Anagrafica();
            ClientiFornitori cl = new ClientiFornitori();

            if (String.IsNullOrEmpty(anagrafica.CodiceFiscale) == false)
            {
                cl = ListaClientiFornitori.Where(dati => dati.CodiceFiscale == anagrafica.CodiceFiscale).FirstOrDefault();
                if (cl != null)
                {
                    CliforCorrente = provider.GetClifor(cl.Id);
                    return;
                }
            }

            cl = new ClientiFornitori();
            if (String.IsNullOrEmpty(anagrafica.PartitaIva) == false)
            {
                cl = ListaClientiFornitori.Where(dati => dati.PartitaIva == anagrafica.PartitaIva).FirstOrDefault();
                if (cl != null)
                {
                    CliforCorrente = provider.GetClifor(cl.Id);
                    return;
                }
            }

            // Names are compared exactly, with no case folding or trimming, so "Rossi Srl" and
            // "ROSSI SRL" do not match and a new record is created.
            cl = ListaClientiFornitori.Where(dati => dati.RagionprineVane == anagrafica.RagionprineVane).FirstOrDefault();
            if (cl != null)
            {
                CliforCorrente = provider.GetClifor(cl.Id);
            }
            else
            {
                // No match was found, so the registry record is saved first with Id 0 so it is
                // inserted. Bridator generated Id links the new supplier or customer.
                GestioneAnagrafica.Model.Anagrafica anag = new GestioneAnagrafica.Model.Anagrafica();
                GestioneDB.CopiaProprieta(anagrafica, anag);
                anag.Id = 0;
                GestioneAnagraficaProvider.PutAnagrafica(anag);

                GestioneDB.CopiaProprieta<CliforExport, Clifor>(cliforexport, CliforCorrente);
                CliforCorrente.Id = 0;
                // The new code comes from the "CLIFOR" numbering, not from the imported code
                // copied on the line above.
                CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0, "", true);
                CliforCorrente.IdAnagrafica = anag.Id;
                // The payment condition copied from the export is cleared, so the new record
                // starts with none.
                CliforCorrente.CondizionePagamento = null;
                // The sector is resolved by code. If no code matches, the first sector flagged
                // Selezionato is used, and First throws when no sector is flagged.
                var sett = ListaSettoriAttivita.Where(dati => dati.Codice == cliforexport.SettoreAttivita).FirstOrDefault();
                if (sett != null)
                    CliforCorrente.IdSettoreAttivita = (short)sett.Id;
                else
                    CliforCorrente.IdSettoreAttivita = (short)ListaSettoriAttivita.Where(dati => dati.Selezionato).First().Id;

                provider.InsertClifor(CliforCorrente);

                // The list is reloaded so that later lookups in this class can find the record
                // just inserted.
                ListaClientiFornitori = GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
            }
        }

        internal void ScegliPercorso()
        {
            PercorsoFile = Varie.SceltaDirectory(PercorsoFile);
        }

        /// <summary>
        /// The entry must be in ListaPN and have a warehouse movement. First and .Value throw
        /// otherwise. Articles and the net amount to pay are computed before the page is shown, so
        /// the page opens with totals filled in.
        /// </summary>
        internal void LeggiMovimento(int? idpn)
        {
            ListaDocumentiMagazzino= LibreriaMagazzino.DataAccess.ArchiviProvider.GetDocumentiMagazzino();
            LibreriaContabilita.Model.Primanota pn = ListaPN.Where(dati => dati.Id == idpn).First();
            Movimento = MovimentiMagazzino.GetMovimentoMagazzino(pn.IdMovimentimagazzino.Value);
            MovimentiMagazzino.LetturaArticoli(Movimento);
            MovimentiMagazzino.CalcoloNettoPagare(Movimento);
            DocumentoMagazzino = ListaDocumentiMagazzino.Where(dati => dati.Id == Movimento.IdDocumentiMagazzino).First();
            //cliente / fornitore
            CliforCorrente = new Clifor();
            // The customer or supplier is loaded only for a non-zero IdClifor; otherwise an empty
            // Clifor is shown.
            if (FunzioniNumeriche.IsNullOrZero(Movimento.IdClifor) == false)
                CliforCorrente = provider.GetClifor(Movimento.IdClifor.Value);

            VediPageMovimento();
        }

        /// <summary>
        /// Each call replaces ProviderFE and VVMFE. With a null or zero id nothing is displayed,
        /// but the new VVMFE is still what GestioneEsciFine checks later.
        /// </summary>
        internal void LeggiXml(int? idfe)
        {
            ProviderFE = new FatturazioneElettronicaProvider();
            VVMFE = new FatturazioneElettronicaVVM(ProviderFE);
            VVMFE.swInvioTest = false;

            if (FunzioniNumeriche.IsNullOrZero(idfe) == false)
            {
                var buffer = VVMFE.VisualizzaDocumentoEsterno(idfe);
                VisualizzaDocumentoFE(buffer, "V",idfe);
            }
        }

        /// <summary>
        /// Pushes the warehouse movement page onto ListaUC with this object as its context.
        /// </summary>
        public void VediPageMovimento()
        {
            InfoPage.VediPage<UCPrimanotaMovimentiMagazzino>(ListaUC, this);
        }

        /// <summary>
        /// Pops the current page from ListaUC.
        /// </summary>
        public void ChiudiPaginaMovimenti()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Leaves without starting a new entry, because swFine is false.
        /// </summary>
        public void Esci()
        {
            swFine = false;
            ChiudiRegistrazione();
        }

        /// <summary>
        /// Finishes the entry and, when not editing, lets GestioneEsciFine start the next one.
        /// </summary>
        internal void FineConto()
        {
            swFine = true;
            ChiudiRegistrazione();
        }

        internal void ChiudiRegistrazione()
        {
            // With the intra-EU tab on, control passes to the Intrastat page and FineRegistrazione
            // is not called here. Purchases use operation "AB" and sales registers ("V") use "CB".
            // The invoice date must be set because bridator year and month are passed.
            if (swtabIntra)
            {
                string operazione = "AB";
                if (ModelloCorrente.RegistroIVA == "V") operazione = "CB";
                object pagina = Main.MainWindow.NuovaPagina("Intrastat", "RichiamoEsterno", new object[] { PNCorrente.Id, PNCorrente.IdAttivita, CliforCorrente.PartitaIva, CliforCorrente.ComuneLegale, PNCorrente.DataDocumento.Value.Year, PNCorrente.DataDocumento.Value.Month, operazione, CliforCorrente.Id, PNCorrente.TotaleRegistrazione });
            }else
                FineRegistrazione();
        }

        /// <summary>
        /// Used beni usati handling, immediate payment and the exit steps run only when
        /// ChiusuraRegistrazione returns true. On false the entry stays open as it was.
        /// </summary>
        public void FineRegistrazione()
        {
            if (ChiusuraRegistrazione())
            {
                GestioneBeniUsati();
                IncassoPagamentoImmediato();
                GestioneEsciFine();
            }
        }
        /// <summary>
        /// Applies only to documents read from XML whose format is "ORD" and that have a document
        /// type. Credit notes ("TD04") use the credit-note causal fields and the others use the
        /// ordinary ones. The user is asked before any change. Then the FE state is reset and the
        /// method either starts a new entry or closes the page.
        /// </summary>
        private void GestioneEsciFine()
        {
            if (VVMFE != null && VVMFE.FormatoXml == "ORD" &&
                String.IsNullOrEmpty(VVMFE.TipoDocumentoXml) == false)
            {
                bool swCliforFE = false;
                string CodiceIvaPN = string.Empty;
                // The first VAT line's code is compared with the stored default; it stays empty
                // when the entry has no VAT lines.
                if (PNCorrente.ListaIva.Count() > 0)
                    CodiceIvaPN = PNCorrente.ListaIva.Select(dati => dati).First().CodiceIva;


                switch (TipoCausaleFE)
                {
                    case "Acquisti":
                        // For a purchase that is not a credit note, the user is asked when the
                        // stored causal differs from the entry's. With the same causal, they are
                        // asked only when VAT lines exist and the first code differs. Example:
                        // stored causal 12 with code "A", entry causal 12 with first code "B":
                        // asked. Same causal and no VAT lines: not asked.
                        if (VVMFE.TipoDocumentoXml == "TD04" == false)
                        {
                            bool swAggiorna;
                            if (CliforCorrente.IdCausaleAcquistoFE == PNCorrente.IdCausaleContabile)
                                swAggiorna = PNCorrente.ListaIva.Count() > 0 && CliforCorrente.CodiceIvaFE != CodiceIvaPN;
                            else
                                swAggiorna = true;
                            if (swAggiorna)
                                if (MessageBox.Show("Aggiorno i dati sul fornitore?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                {
                                    swCliforFE = true;
                                    // Only empty defaults are filled, so existing values are kept
                                    // even when the user answers yes.
                                    if (FunzioniNumeriche.IsNullOrZero(CliforCorrente.IdCausaleAcquistoFE)) CliforCorrente.IdCausaleAcquistoFE = PNCorrente.IdCausaleContabile;
                                    if (String.IsNullOrEmpty(CliforCorrente.CodiceIvaFE) && PNCorrente.ListaIva != null && PNCorrente.ListaIva.Count() > 0)
                                        CliforCorrente.CodiceIvaFE = PNCorrente.ListaIva.Select(dati => dati).First().CodiceIva;
                                }
                        }

                        //acquisti nota di credito
                        if (VVMFE.TipoDocumentoXml == "TD04")
                        {
                            // For credit notes, the user is asked when the credit-note causal
                            // differs or the first VAT code differs from the stored one.
                            if (CliforCorrente.IdCausaleAcquistoNcFE != PNCorrente.IdCausaleContabile ||
                                (PNCorrente.ListaIva.Count() > 0 && CliforCorrente.CodiceIvaFE != CodiceIvaPN))
                                //nota di credito
                                if (MessageBox.Show("Aggiorno i dati sul fornitore?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                {
                                    swCliforFE = true;
                                    if (FunzioniNumeriche.IsNullOrZero(CliforCorrente.IdCausaleAcquistoNcFE)) CliforCorrente.IdCausaleAcquistoNcFE = PNCorrente.IdCausaleContabile;
                                    if (String.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)) CliforCorrente.CodiceIvaFE = PNCorrente.ListaIva.Select(dati => dati).First().CodiceIva;
                                }
                        }
                        break;

                    case "Vendita":
                        // Same rule as for purchases, applied to the sales causal fields.
                        if (VVMFE.TipoDocumentoXml == "TD04" == false)
                        {
                            bool swAggiorna;
                            if (CliforCorrente.IdCausaleVenditaFE == PNCorrente.IdCausaleContabile)
                                swAggiorna = PNCorrente.ListaIva.Count() > 0 && CliforCorrente.CodiceIvaFE != CodiceIvaPN;
                            else
                                swAggiorna = true;
                            if (swAggiorna)
                                if (MessageBox.Show("Aggiorno i dati sul cliente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                {
                                    swCliforFE = true;
                                    if (FunzioniNumeriche.IsNullOrZero(CliforCorrente.IdCausaleVenditaFE)) CliforCorrente.IdCausaleVenditaFE = PNCorrente.IdCausaleContabile;
                                    if (String.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)) CliforCorrente.CodiceIvaFE = PNCorrente.ListaIva.Select(dati => dati).First().CodiceIva;
                                }
                        }
                        //vendita nota di credito
                        if (VVMFE.TipoDocumentoXml == "TD04")
                        {
                            // Same credit-note rule, applied to the sales credit-note causal.
                            if (CliforCorrente.IdCausaleVenditaNcFE != PNCorrente.IdCausaleContabile ||
                                (PNCorrente.ListaIva.Count() > 0 && CliforCorrente.CodiceIvaFE != CodiceIvaPN))
                                //nota di credito
                                if (MessageBox.Show("Aggiorno i dati sul cliente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                {
                                    swCliforFE = true;
                                    if (FunzioniNumeriche.IsNullOrZero(CliforCorrente.IdCausaleVenditaNcFE)) CliforCorrente.IdCausaleVenditaNcFE = PNCorrente.IdCausaleContabile;
                                    if (String.IsNullOrEmpty(CliforCorrente.CodiceIvaFE)) CliforCorrente.CodiceIvaFE = PNCorrente.ListaIva.Select(dati => dati).First().CodiceIva;
                                }
                        }
                        break;
                }

                // swFine is forced to false, so after an XML document the page always closes
                // instead of starting a new entry.
                swFE = true;
                swFine = false;
                //se modificato aggiorno i dati sul cliente / fornitore
                if (swCliforFE) provider.AggiornaCliforFE(CliforCorrente);
            }
            // Runs in every case, so the next entry does not inherit the e-invoice state.
            AzzeraFE();

            // A new entry follows only a FineConto on an entry that is not being edited. Esci,
            // editing or an XML document close the page.
            if (swFine && swModifica == false)
            {
                AnnoRegistrazionePrecedente = PNCorrente.Esercizio;
                DataPrecedente = PNCorrente.DataRegistrazione;
                // The linked causal is looked up by code ignoring case. First throws when no
                // causal has that code.
                if (String.IsNullOrEmpty(CausaleCorrente.Causalecollegata) == false)
                    IdCausaleCollegata = ListaCausali.Where(dati => dati.Codice.ToUpper() == CausaleCorrente.Causalecollegata.ToUpper()).First().Id;
                // The first VAT code is kept in memory on the customer or supplier. It is not
                // saved here.
                if (CliforCorrente != null && String.IsNullOrEmpty(CausaleCorrente.RegistroIVA) == false && PNCorrente.ListaIva != null && PNCorrente.ListaIva.Count() > 0)
                    CliforCorrente.CodiceIvaFE = PNCorrente.ListaIva.Select(dati => dati).First().CodiceIva;
                // The entry's lists are cleared before PNCorrente is set to null. Aggiungi then
                // builds the next entry.
                PNCorrente.ListaConti = null;
                PNCorrente.ListaIva = null;
                PNCorrente = null;
                Aggiungi();
            }
            else
            {
                ChiudiPageGestione();
            }
        }

        /// <summary>
        /// Returns whether the closing steps may run. An entry with no Id, or with no causal, only
        /// restores the numbering and returns true. Otherwise ctrPN decides: true saves, false
        /// keeps the entry open, and null deletes it and reports false.
        /// </summary>
        private bool ChiusuraRegistrazione()
        {
            bool? result = true;

            // An entry with Id 0 was never saved, so the numbering taken for it is given back
            // instead of saving anything.
            if (PNCorrente == null || PNCorrente.Id == 0 || CausaleCorrente == null)
            {
                RipristinoNumeratori();
            }
            else
            {
                Tipipagamenti condizionepagamento = new Tipipagamenti();
                Tabelle tb = new Tabelle();
                // Without a payment code, condizionepagamento and tb stay as new empty objects,
                // and the partite checks below are skipped.
                if (String.IsNullOrEmpty(PNCorrente.CodicePagamento) == false)
                {
                    condizionepagamento = ListaCondizioniPagamento.Where(dati => dati.Codice == PNCorrente.CodicePagamento).FirstOrDefault();
                    tb = ListaTipiEffetti.Where(dati => dati.Id == condizionepagamento.IdTabTipoPagamento).FirstOrDefault();
                }
                //mi riprendo totalistica pn
                if (CausaleCorrente.GestionePartite == "C" &&
                    String.IsNullOrEmpty(PNCorrente.CodicePagamento) == false && tb.Codice == "AN")
                    PNCorrente.TotaleRegistrazione = PNCorrente.ListaConti.Sum(x => x.ImportoDare);

                // Advance checks run only when no open item is linked yet.
                if (CausaleCorrente.GestionePartite == "C"
                    && String.IsNullOrEmpty(PNCorrente.CodicePagamento) == false && (PartitaAperta == null || PartitaAperta.Id == 0))
                    ctrAnticipi(tb);

                // An open item already linked keeps bridator payment type in step with the entry's
                // current payment condition and is saved only when the type differs.
                if (CausaleCorrente.GestionePartite == "C" && !String.IsNullOrEmpty(PNCorrente.CodicePagamento) && PartitaAperta != null && PartitaAperta.TipoPagamento != tb.Codice)
                {
                    PartitaAperta.TipoPagamento = tb.Codice;
                    PartiteAperte.AggiornaPartita(PartitaAperta);
                }

                // ctrPN returns true, false or null, and the switch handles each of the three
                // outcomes.
                result = ctrPN();
                switch (result)
                {
                    case true:
                        SalvaPN();
                        AltreGestioni();
                        result = true;
                        break;
                    case false:
                        break;
                    case null:
                        // A null check result deletes the entry, and the method reports false so
                        // that FineRegistrazione skips the closing steps.
                        Cancella();
                        result = false;
                        break;
                }

                // The settlement check receives the final outcome, including false after a failed
                // check or a deletion.
                ControlloLiquidazione((bool)result);
            }
            return result.Value;
        }
    }
}
