/*
 * Supports the prima nota view model: it flags accruals and deferrals already linked to an entry,
 * opens an entry through three search dialogs, runs a password-gated FE check, deletes entries in
 * bulk and moves entries to and from an XML file. Bulk deletion and export share
 * ListaCausaliFiltro, so CancellaPN or ExportImportPN must build it before CancellazioniPN,
 * ExportPN or SalvaCausali read it. Export turns database ids into codes, such as causale,
 * sottoconto and customer data. Import turns those codes back into ids, gives each entry a new
 * number and saves the header before its lines and VAT rows.
 */
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.LetturaXML;
using Libreria.PartiteAperte;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using Library.CommessaOrdine;
using Main;
using Microsoft.EntityFrameworkCore;
using Primanota.Model;
using Primanota.ViewModel;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Xml;
using System.Xml.Serialization;
using Clifor = Primanota.Model.Clifor;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Sets swPresenzaRatei to true when any line of PNCorrente has a rateo or risconto whose
        /// IdPrimaNota is neither null nor zero. The scan does not stop at the first match.
        /// Example: two lines holding rateo ids 0 and 57 give true, and all zero ids give false.
        /// </summary>
        void PresenzaRateiRisconti()
        {
            // Reset first so a true value left by a previous entry is not kept when no linked
            // rateo is found.
            swPresenzaRatei = false;
            foreach (LibreriaContabilita.Model.Primanotaconti i in PNCorrente.ListaConti)
            {
                foreach (var rateo in i.ListaRateiRisconti)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(rateo.IdPrimaNota))
                        swPresenzaRatei = true;
                }
            }
        }
        #region Ricerca

        /// <summary>
        /// Seeds the dialog's esercizio from the list filter and passes this view model to the
        /// dialog, which fills VaiaDataRegistrazione and VaiaNumeroRegistrazione.
        /// </summary>
        internal void Vaia()
        {
            VaiaEsercizio = EsercizioFiltro;
            WPFPrimanotaVaia wPFPrimanotaVaia = new WPFPrimanotaVaia(this);
            wPFPrimanotaVaia.ShowDialog();

            // The lookup runs unless the dialog reports false. An id of 0 from LeggiPN is treated
            // as no matching entry.
            if (wPFPrimanotaVaia.DialogResult != false)
            {
                int id = MovimentiContabili.LeggiPN(AttivitaCorrente.Id, VaiaEsercizio, VaiaDataRegistrazione, VaiaNumeroRegistrazione);
                if (id != 0)
                    ModificaPN(id);
                else
                    MessageBox.Show("Registrazione inesistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Seeds the esercizio and clears the bis suffix so an old suffix is not reused. Registro,
        /// sezionale and protocollo keep their values from the last search.
        /// </summary>
        internal void RicercaProtocollo()
        {
            ProtocolloEsercizio = EsercizioFiltro;
            ProtocolloProcotolloBis = null;
            WPFPrimanotaProtocollo wPFPrimanotaProtocollo = new WPFPrimanotaProtocollo(this);
            wPFPrimanotaProtocollo.ShowDialog();

            if (wPFPrimanotaProtocollo.DialogResult != false)
            {
                int id = MovimentiContabili.LeggiPNProtocollo(AttivitaCorrente.Id, ProtocolloEsercizio, ProtocolloRegistro, ProtocolloSezionale, ProtocolloProcotollo, ProtocolloProcotolloBis);
                if (id != 0)
                    ModificaPN(id);
                else
                    MessageBox.Show("Registrazione inesistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        /// <summary>
        /// Clears the counterpart, sets the date to today and blanks the number before the dialog
        /// opens, so each search starts from fresh values.
        /// </summary>
        internal void RicercaDocumento()
        {
            IdCliforDocumento = 0;
            DocumentoData = DateTime.Now;
            DocumentoNumero = String.Empty;
            WPFPrimanotaDocumento wPFPrimanotaDocumento = new WPFPrimanotaDocumento(this);
            wPFPrimanotaDocumento.ShowDialog();

            if (wPFPrimanotaDocumento.DialogResult != false)
            {
                int id = MovimentiContabili.LeggiPNDocumento(AttivitaCorrente.Id, IdCliforDocumento, DocumentoData, DocumentoNumero);
                if (id != 0)
                    ModificaPN(id);
                else
                    MessageBox.Show("Registrazione inesistente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        #endregion

        #region Controlla FE
        /// <summary>
        /// Outside debug mode, a password dialog must end with true. A null or false result stops
        /// the check with a message.
        /// </summary>
        internal void CtrFe()
        {
            if (!InfoGlobali.ModalitaDebug)
            {
                GestioneAnagrafica.WPFInputPassword dlg = new GestioneAnagrafica.WPFInputPassword("", "RD");
                dlg.ShowDialog();

                if (dlg.DialogResult == null || dlg.DialogResult == false)
                {
                    MessageBox.Show("Utente non abilitato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            // The question defaults to No, so the check runs only after an explicit Yes.
            if (MessageBox.Show("Confermi il controllo delle FE? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CtrFe();
            MessageBox.Show("Fine controllo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // Reloads the entry list so results written by the check show up.
            LeggiListaPN();
        }
        #endregion

        #region Cancellazioni
        /// <summary>
        /// Prepares the bulk deletion page and is distinct from the three-argument CancellaPN
        /// overload called in CancellazioniPN. Each causale is copied into a Tabelle row by Id,
        /// Codice and Descrizione, and the default number range is 1 to 999999.
        /// </summary>
        internal void CancellaPN()
        {
            ListaCausaliFiltro = new ObservableCollection<Tabelle>();
            Tabelle causale = new Tabelle();
            foreach (Causalicontabili dati in ListaCausali)
            {
                causale = new Tabelle();
                causale.Id = dati.Id;
                causale.Codice = dati.Codice;
                causale.Descrizione = dati.Descrizione;
                ListaCausaliFiltro.Add(causale);
            }
            // Sorts by description and then by code. The "Tutte" row is inserted only after
            // sorting, so it stays at index 0.
            ListaCausaliFiltro = new ObservableCollection<Tabelle>(ListaCausaliFiltro.OrderBy(x => x.Descrizione).ThenBy(c => c.Codice));
            causale = new Tabelle();
            causale.Id = 0;
            causale.Codice = string.Empty;
            causale.Descrizione = "Tutte";
            ListaCausaliFiltro.Insert(0, causale);
            DalNumero = 1;
            AlNumero = 999999;
            InfoPage.VediPage<UCPrimanotaCancellazioni>(ListaUC, this);
        }

        public void ChiudiPaginaCancellazionii()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Deletes every entry that matches the esercizio, the date filter, a selected causale and
        /// the DalNumero–AlNumero range. CancellaPN must have built ListaCausaliFiltro first.
        /// </summary>
        internal void CancellazioniPN()
        {
            // When "Tutte" at index 0 is ticked, every row is ticked, so all causali are
            // processed.
            if (ListaCausaliFiltro[0].Selezionato)
            {
                foreach (Tabelle dati in ListaCausaliFiltro)
                {
                    dati.Selezionato = true;
                }
            }
            foreach (var item in ListaCausaliFiltro.Where(x => x.Selezionato))
            {
                ListaPN = MovimentiContabili.GetListaPN(EsercizioFiltro, AttivitaCorrente.Id, DallaDataFiltro, AllaDataFiltro, item.Id, null, null, null, DalNumero, AlNumero);
                // Entries of each causale are handled newest first, by date and then by number,
                // both descending.
                ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>(ListaPN.OrderByDescending(d => d.DataRegistrazione).ThenByDescending(n => n.NumeroRegistrazione));
                foreach (LibreriaContabilita.Model.Primanota itempn in ListaPN)
                {
                    // Every "current" property is reset before each entry. CtrCancellaPN and
                    // CancellaPN read these properties, so nothing from the previous entry, such
                    // as bridator tax, certificate or VAT section, can leak into the next one.
                    CliforCorrente = new Clifor();
                    PartitaAperta = new Partite();
                    ScadenzaCorrente = new Partitescadenze();
                    IvaCorrente = new LibreriaContabilita.Model.Primanotaiva();
                    SezionaleCorrente = new Sezionaliiva();
                    SezionaleCorrenteCEE = new Sezionaliiva();
                    CertificazioneCorrente = new Certificazioni();
                    TributoCorrente = new Model.Tributi();
                    // Gives the tributo a non-null empty usage list, because GetTributo below
                    // replaces it only for registro "A".
                    TributoCorrente.Utilizzo = new ObservableCollection<Model.Tributiutilizzo>();

                    PNCorrente = itempn;
                    CausaleCorrente = ListaCausali.Where(dati => dati.Id == PNCorrente.IdCausaleContabile).FirstOrDefault();
                    // The accounting model comes from the causale and the company's balance
                    // structure. Its RegistroIVA decides which VAT data is loaded next.
                    ModelloCorrente = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                    PartitaAperta = PartiteAperte.GetPartita(PNCorrente.Id, "C");
                    // When the entry has an open item, its cash discount is copied onto the entry.
                    if (PartitaAperta != null)
                        PNCorrente.ScontoCassa = PartitaAperta.ScontoCassa;
                    CertificazioneCorrente = MovimentiContabili.GetCertificazione(PNCorrente.Id, "C");
                    if (ModelloCorrente.RegistroIVA == "A")
                        TributoCorrente = provider.GetTributo(PNCorrente.Id);
                    // VAT sections are read only when the model has a registro. The CEE section is
                    // read from registro "V", and only when the causale has a non-zero
                    // SezionaleIVACEE.
                    if (!string.IsNullOrEmpty(ModelloCorrente.RegistroIVA))
                    {
                        SezionaleCorrente = ArchiviProvider.GetSezionaleIva(ModelloCorrente.RegistroIVA, CausaleCorrente.SezionaleIVA.Value);
                        if (!FunzioniNumeriche.IsNullOrZero(CausaleCorrente.SezionaleIVACEE))
                            SezionaleCorrenteCEE = ArchiviProvider.GetSezionaleIva("V", CausaleCorrente.SezionaleIVACEE.Value);
                    }
                    // Both flags start true and are passed by ref, so CtrCancellaPN can clear them
                    // before they decide how CancellaPN deletes the entry.
                    bool swCancella = true;
                    bool swFattureEmesse = true;
                    CtrCancellaPN(ref swCancella, ref swFattureEmesse);
                    CancellaPN(swCancella, swFattureEmesse, false);
                }
            }
            // Shown even when no entry matched.
            MessageBox.Show("Cancellazioni effettuate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        #endregion
        #region Export Import

        /// <summary>
        /// Prepares the export/import page. It matches the deletion setup, but it pre-ticks causali
        /// flagged swEsportaPN and sets the exchange folder on the shared server path.
        /// </summary>
        internal void ExportImportPN()
        {
            ListaCausaliFiltro = new ObservableCollection<Tabelle>();
            Tabelle causale = new Tabelle();
            foreach (Causalicontabili dati in ListaCausali)
            {
                causale = new Tabelle();
                causale.Id = dati.Id;
                causale.Codice = dati.Codice;
                causale.Descrizione = dati.Descrizione;
                if (dati.swEsportaPN == true)
                    causale.Selezionato = true;
                ListaCausaliFiltro.Add(causale);
            }
            ListaCausaliFiltro = new ObservableCollection<Tabelle>(ListaCausaliFiltro.OrderBy(x => x.Descrizione).ThenBy(c => c.Codice));
            causale = new Tabelle();
            causale.Id = 0;
            causale.Codice = string.Empty;
            causale.Descrizione = "Tutte";
            ListaCausaliFiltro.Insert(0, causale);

            // Example: server S and share D give \\S\D\StampeExport. ExportPN and ImportPN both
            // add the file name to this path.
            PercorsoFile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            swImpExp = true;
            InfoPage.VediPage<UCPrimanotaExportImport>(ListaUC, this);
        }

        public void ChiudiPaginaExportImportPN()
        {
            InfoPage.EsciPage(ListaUC);
        }
        /// <summary>
        /// Saves the ticked causali through the provider. It then copies each Selezionato value
        /// back into ListaCausali, so the next ExportImportPN pre-ticks the same rows without a
        /// reload.
        /// </summary>
        public void SalvaCausali()
        {
            provider.AggiornaCausali(ListaCausaliFiltro);
            Tabelle causale = new Tabelle();
            foreach (Causalicontabili dati in ListaCausali)
            {
                // First needs a row for every causale. This holds because ListaCausaliFiltro was
                // built from ListaCausali.
                causale = ListaCausaliFiltro.Where(f => f.Id == dati.Id).First();
                dati.swEsportaPN = causale.Selezionato;
            }
            MessageBox.Show("Causali aggiornate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }


        /// <summary>
        /// Writes every entry of the ticked causali in the date range, over numbers 1 to 999999, to
        /// one XML file. swImpExp is false while it runs and true when it ends.
        /// </summary>
        internal void ExportPN()
        {
            swImpExp = false;
            // A ticked "Tutte" row ticks every causale, as in CancellazioniPN.
            if (ListaCausaliFiltro[0].Selezionato)
            {
                foreach (Tabelle dati in ListaCausaliFiltro)
                {
                    dati.Selezionato = true;
                }
            }
            ObservableCollection<Model.Primanota> Lista;
            Lista = new ObservableCollection<Model.Primanota>();

            Model.CliforExport clienteExport = new Model.CliforExport();
            Model.Anagrafica anagrafica = new Model.Anagrafica();


            // The variable conto is reused as the out target for every LeggiPNClifor call, and bridator
            // value is copied out right away each time.
            int conto = 0;
            foreach (var item in ListaCausaliFiltro.Where(z => z.Selezionato))
            {
                ListaPN = MovimentiContabili.GetListaPN(EsercizioFiltro, AttivitaCorrente.Id, DallaDataFiltro, AllaDataFiltro, item.Id, null, null, null, 1, 999999);
                ListaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>(ListaPN.OrderByDescending(d => d.DataRegistrazione).ThenByDescending(n => n.NumeroRegistrazione));
                foreach (LibreriaContabilita.Model.Primanota itempn in ListaPN)
                {
                    Model.Primanota registrazione = new Model.Primanota();

                    // Copies the matching properties first. The lines that follow replace ids with
                    // codes the importing side can resolve.
                    GestioneDB.CopiaProprieta(itempn, registrazione);

                    registrazione.Azienda = AziendaCorrente.Codice;
                    registrazione.Attivita = AttivitaCorrente.Codice;
                    registrazione.CausaleContabile = ListaCausali.Where(c => (c.Id == itempn.IdCausaleContabile)).First().Codice;
                    // The counterpart is mapped only when set. Customer, supplier and "S" kinds
                    // become a code plus customer and registry data, and "G" becomes the
                    // sottoconto code.
                    if (!FunzioniNumeriche.IsNullOrZero(itempn.Contropartita))
                    {
                        switch (itempn.TipoContropartita)
                        {
                            case "C":
                            case "F":
                            case "S":                                
                                LeggiPNClifor(itempn.Contropartita, out conto, out clienteExport, out anagrafica);
                                registrazione.Contropartita = conto;
                                registrazione.Cliente = clienteExport;
                                registrazione.AnagraficaCliente = anagrafica;
                                break;
                            case "G":
                                registrazione.Contropartita = ListaSottoconti.Where(s => s.Id == itempn.Contropartita).First().Codice;
                                registrazione.Cliente = null;
                                registrazione.AnagraficaCliente = null;
                                break;
                            // Other kinds leave Contropartita untouched here and only clear the
                            // customer data.
                            default:
                                registrazione.Cliente = null;
                                registrazione.AnagraficaCliente = null;
                                break;
                        }
                        
                    }
                    registrazione.ListaConti = new ObservableCollection<Model.Primanotaconti>();
                    foreach (LibreriaContabilita.Model.Primanotaconti itemc in itempn.ListaConti)
                    {
                        // Lines with IdScheda 0 are not exported.
                        if (itemc.IdScheda != 0) 
                        {
                            Model.Primanotaconti riga = new Model.Primanotaconti();
                            GestioneDB.CopiaProprieta(itemc, riga);
                            switch (itemc.TipoConto)
                            {
                                case "C":
                                case "F":
                                case "S":
                                    LeggiPNClifor(itemc.IdScheda, out conto, out clienteExport, out anagrafica);
                                    riga.Sottoconto = conto;
                                    riga.Cliente = clienteExport;
                                    riga.AnagraficaCliente = anagrafica;
                                    break;
                                case "G":
                                    riga.Sottoconto = ListaSottoconti.Where(y => y.Id == itemc.IdScheda).First().Codice;
                                    riga.Cliente = null;
                                    riga.AnagraficaCliente = null;
                                    break;
                                default:
                                    riga.Cliente = null;
                                    riga.AnagraficaCliente = null;
                                    break;
                            }
                            
                            // Each exported line takes the sottoconto code and customer data
                            // resolved for its own TipoConto, using the same mapping as the
                            // header.
                            registrazione.ListaConti.Add(riga);
                        };
                    }
                    // VAT rows are copied as they are, with no id-to-code mapping.
                    registrazione.ListaIva = new ObservableCollection<Model.Primanotaiva>();
                    foreach (LibreriaContabilita.Model.Primanotaiva itemi in itempn.ListaIva)
                    {
                        Model.Primanotaiva rigaIva = new Model.Primanotaiva();
                        GestioneDB.CopiaProprieta(itemi, rigaIva);
                        registrazione.ListaIva.Add(rigaIva);
                    }
                    Lista.Add(registrazione);
                }
            }
            // The file name is fixed, so each export replaces the previous file in that folder.
            // The folder is created when it is missing.
            NomeFile = PercorsoFile + "\\esportacontabilita.xml";
            string Directory = Path.GetDirectoryName(NomeFile);
            if (!String.IsNullOrEmpty(Directory))
                if (!System.IO.Directory.Exists(Directory))
                    System.IO.Directory.CreateDirectory(Directory);

            // The list is wrapped in FileContabxml so the serializer writes a single root element
            // holding every entry.
            Model.FileContabxml FileContabxml = new Model.FileContabxml();
            FileContabxml.Lista = new ObservableCollection<Model.Primanota>(Lista);
            XmlSerializer serializer = new XmlSerializer(FileContabxml.GetType());
            StreamWriter textWriter = new StreamWriter(NomeFile);
            serializer.Serialize(textWriter, FileContabxml);
            textWriter.Close();
            MessageBox.Show("Esportazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            swImpExp = true;
        }

        /// <summary>
        /// Reads esportacontabilita.xml from PercorsoFile and saves each entry as a new
        /// registration in the current company and activity. When the file does not exist, it
        /// returns with no message.
        /// </summary>
        internal void ImportPN()
        {
            swImpExp= false;
            NomeFile = PercorsoFile + "\\esportacontabilita.xml";
            ObservableCollection<Model.Primanota> Valore = new ObservableCollection<Model.Primanota>();

            Model.FileContabxml FileContabxml = new Model.FileContabxml();
            FileContabxml.Lista = new ObservableCollection<Model.Primanota>();
            if (File.Exists(NomeFile))
            {

                XmlSerializer serializer = new XmlSerializer(typeof(Model.FileContabxml));
                FileStream fileStream = new FileStream(NomeFile, FileMode.Open);
                XmlTextReader reader = new XmlTextReader(fileStream);
                // DTD processing is prohibited, so a file that declares a DTD makes
                // deserialization throw instead of being processed.
                reader.DtdProcessing = DtdProcessing.Prohibit;
                FileContabxml = ((Model.FileContabxml)(serializer.Deserialize(reader)));
                fileStream.Close();
                Valore = FileContabxml.Lista;
                // Entries are sorted by date and then by number, ascending. New numbers are
                // therefore handed out in date order, and an earlier-dated entry gets a lower
                // number than a later one.
                Valore = new ObservableCollection<Model.Primanota>(Valore.OrderBy(d => d.DataRegistrazione).ThenBy(n => n.NumeroRegistrazione));

                foreach (Model.Primanota itempn in Valore)
                {
                    LibreriaContabilita.Model.Primanota registrazione = new LibreriaContabilita.Model.Primanota();

                    GestioneDB.CopiaProprieta(itempn, registrazione);

                    // The id is cleared so the source database's key is not carried over. Company
                    // and activity come from the current session, and Convert.ToInt16 throws when
                    // the company id exceeds 32767.
                    registrazione.Id = 0;
                    registrazione.IdAzienda = Convert.ToInt16(AziendaCorrente.Id);
                    registrazione.IdAttivita = AttivitaCorrente.Id;
                    // A fresh number comes from the "PN" counter for this company, activity and
                    // esercizio. The source number appears only in error messages after the slash.
                    // Example: "n. 12/5" means new number 12, source number 5.
                    registrazione.NumeroRegistrazione = (int)Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, registrazione.Esercizio, 0, "", true);
                    // The causale code must exist in ListaCausali, otherwise First throws.
                    registrazione.IdCausaleContabile = ListaCausali.Where(dati => dati.Codice == itempn.CausaleContabile).First().Id;
                    // Customer-type counterparts are resolved through RicercaClifor, which sets
                    // CliforCorrente. A "G" code is looked up in ListaSottoconti and kept as
                    // copied when it is not found.
                    switch (itempn.TipoContropartita)
                    {
                        case "C":
                        case "F":
                        case "S":
                            RicercaClifor(itempn.Cliente, itempn.AnagraficaCliente);
                            registrazione.Contropartita = CliforCorrente.Id;
                            break;
                        case "G":
                            Pianoconti sottoconto = ListaSottoconti.Where(dati => dati.Codice == itempn.Contropartita).FirstOrDefault();
                            if (sottoconto != null)
                                registrazione.Contropartita = sottoconto.Id;
                            break;
                    }
                    // The header is saved before bridator lines. Each line and each VAT row takes
                    // registrazione.Id after this call, so it must come first.
                    MovimentiContabili.AggiornaPN(registrazione);
                    registrazione.ListaConti = new ObservableCollection<LibreriaContabilita.Model.Primanotaconti>();
                    foreach (Model.Primanotaconti itemc in itempn.ListaConti)
                    {

                        LibreriaContabilita.Model.Primanotaconti riga = new LibreriaContabilita.Model.Primanotaconti();
                        GestioneDB.CopiaProprieta(itemc, riga);

                        // Each line is linked to the header id that AggiornaPN has just produced.
                        riga.IdPrimaNota = registrazione.Id;
                        switch (itemc.TipoConto)
                        {
                            case "C":
                            case "F":
                            case "S":
                                RicercaClifor(itemc.Cliente, itemc.AnagraficaCliente);
                                riga.IdScheda = CliforCorrente.Id;
                                break;
                            case "G":
                                Pianoconti sottoconto = ListaSottoconti.Where(dati => dati.Codice == itemc.Sottoconto).FirstOrDefault();
                                if (sottoconto != null)
                                    riga.IdScheda = sottoconto.Id;
                                break;
                        }
                        // Only lines with a resolved IdScheda are saved. An unresolved line gets
                        // an error that names its source sottoconto, but it is still added to the
                        // in-memory list.
                        if (riga.IdScheda != 0)
                            MovimentiContabili.AggiornoSottoconto(riga);

                        else
                            MessageBox.Show("Manca conto " + itemc.Sottoconto.ToString() + "reg. " +  registrazione.DataRegistrazione.ToShortDateString() + " n. " +
                             registrazione.NumeroRegistrazione.ToString() + "/" + itempn.NumeroRegistrazione.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        registrazione.ListaConti.Add(riga);
                    }
                    registrazione.ListaIva = new ObservableCollection<LibreriaContabilita.Model.Primanotaiva>();
                    // A VAT row is saved only when its code exists in ListaCodiciIva. Otherwise an
                    // error names the code, and the row is neither saved nor added.
                    foreach (Model.Primanotaiva itemi in itempn.ListaIva)
                    {
                        LibreriaContabilita.Model.Codiciiva codiceIva = ListaCodiciIva.Where(dati => dati.Codice == itemi.CodiceIva).FirstOrDefault();
                        if (codiceIva != null)
                        {
                            LibreriaContabilita.Model.Primanotaiva rigaIva = new LibreriaContabilita.Model.Primanotaiva();
                            GestioneDB.CopiaProprieta(itemi, rigaIva);
                            rigaIva.IdPrimaNota = registrazione.Id;
                            MovimentiContabili.AggiornoIva(rigaIva);
                            registrazione.ListaIva.Add(rigaIva);
                        }
                        else
                            MessageBox.Show("Manca codice iva " + itemi.CodiceIva + "reg. " + registrazione.DataRegistrazione.ToShortDateString() + " n. " +
                             registrazione.NumeroRegistrazione.ToString() + "/" + itempn.NumeroRegistrazione.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                }
            }
            else
                return;
            // Shown after every entry is processed, even when some lines or VAT rows were reported
            // missing.
            MessageBox.Show("Importazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            swImpExp= true;
        }
        #endregion
    }
}
