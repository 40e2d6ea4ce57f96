/*
 * Imports warehouse movements and prepares purchase-invoice imports for the warehouse movements
 * view model. ImportMovimenti reads an XML export and rebuilds each movement with its article
 * rows, account lines and VAT lines. Each reference is matched by code to a local record, and the
 * results are saved through LibreriaMagazzino before the list is reloaded. MovimentazioneImport
 * resets the import page state and opens it. ScegliFileFatturaImport then lets the user pick a
 * text file or an electronic invoice, the latter after LeggiFE loads the supplier's received
 * invoices with their totals. EsciPageImport closes the page and reloads the movements.
 */
using System;
using System.Diagnostics;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.IO;
using Microsoft.Office.Interop.Excel;
using MovimentiMagazzino.DataAccess;
using Libreria;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using LibreriaContabilita.Model;
using MovimentiMagazzino.Model;
using GestioneAnagrafica.DataAccess;
using LibreriaContabilita;
using LibreriaModelStampe;
using LibreriaModelStampe.Model;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        #region Metodi
        #region Ribaltamento movimenti
        /// <summary>
        /// Rebuilds movements from the export file as new local records; it runs only after a Yes
        /// answer and, outside debug mode, a confirmed password dialog.
        /// </summary>
        public void ImportMovimenti()
        {
            if (MessageBox.Show("Confermi l'importazione dei movimenti ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No)==MessageBoxResult.No) return;
            // In debug mode the password dialog is skipped. A DialogResult of null (window closed)
            // counts the same as false and cancels the import.
            if (!InfoGlobali.ModalitaDebug)
            {
                WPFInputPassword dialog = new WPFInputPassword("", "RD");
                dialog.ShowDialog();
                if (dialog.DialogResult == null || dialog.DialogResult == false) return;
            }
            // The file name is fixed and read from the PercorsoFile folder.
            string path = PercorsoFile + "\\esportamagazzino.xml";
            ObservableCollection<ExportMovimentimagazzino> ListaMovimenti = new ObservableCollection<ExportMovimentimagazzino>();
            FileMagazzxml fileMagazz = new FileMagazzxml();
            fileMagazz.ListaMovimenti = new ObservableCollection<ExportMovimentimagazzino>();
            // A missing file ends the method silently: no message and no reload, even after the
            // user confirmed.
            if (!File.Exists(path)) return;
            XmlSerializer serializer = new XmlSerializer(typeof(FileMagazzxml));
            FileStream file = new FileStream(path, FileMode.Open);
            var reader = new System.Xml.XmlTextReader(file);
            // With no resolver, the reader does not fetch external resources such as DTDs
            // referenced from the file.
            reader.XmlResolver = null;
            fileMagazz = (FileMagazzxml)serializer.Deserialize(reader);
            file.Close();
            ListaMovimenti = fileMagazz.ListaMovimenti;
            // Exported Ids come from the source company and are not used directly. Each reference
            // is matched by bridator code to a local record. If a header code has no match, a message
            // is shown and the whole movement is skipped, so nothing of it is saved.
            foreach (ExportMovimentimagazzino item in ListaMovimenti)
            {
                Movimentimagazzino MovimentoMag = new Movimentimagazzino();
                GestioneDB.CopiaProprieta(item, MovimentoMag);
                // Id 0 marks the movement as new. IdAzienda is forced to the current company
                // whatever the export carried.
                MovimentoMag.Id = 0;
                MovimentoMag.IdAzienda = (short)AziendaCorrente.Id;
                // Spaces are removed on both sides before comparing, so an exported code "DDT 01"
                // matches a local "DDT01".
                if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice.Replace(" ", "") == item.DocumentiMagazzino.Replace(" ", "")) == null)
                {
                    MessageBox.Show("Manca codice documento " + item.DocumentiMagazzino, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    continue;
                }
                else MovimentoMag.IdDocumentiMagazzino = ListaDocumentiMagazzino.First(x=> x.Codice.Replace(" ", "") == item.DocumentiMagazzino.Replace(" ", "")).Id;
                // A reference is remapped only when the exported Id is non-null and nonzero.
                // Otherwise the copied value is left as it is.
                if (!FunzioniNumeriche.IsNullOrZero(item.IdClifor))
                {
                    if (ListaClientiFornitori.FirstOrDefault(x => x.Codice == item.CodiceClifor) == null)
                    {                       
                        MessageBox.Show("Manca cliente " + item.CodiceClifor.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        continue;
                    }
                    else MovimentoMag.IdClifor = ListaClientiFornitori.First(x => x.Codice == item.CodiceClifor).Id;
                }
                if (!FunzioniNumeriche.IsNullOrZero(item.IdDeposito))
                {
                    if (ListaDepositi.FirstOrDefault(x => x.Codice == item.CodiceDeposito) == null)
                    {
                        MessageBox.Show("Manca deposito " + item.CodiceDeposito, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                       continue;
                    }
                    else MovimentoMag.IdDeposito = ListaDepositi.First(x => x.Codice == item.CodiceDeposito).Id;
                }
                if (!FunzioniNumeriche.IsNullOrZero(item.IdDepositoCollegato))
                {
                    if (ListaDepositi.FirstOrDefault(x => x.Codice == item.CodiceDepositoCollegato) == null)
                    {
                        MessageBox.Show("Manca deposito collegato " + item.CodiceDepositoCollegato, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        continue;
                    }
                    else MovimentoMag.IdDepositoCollegato = ListaDepositi.First(x => x.Codice == item.CodiceDepositoCollegato).Id;
                }
                // This first save runs before any row is built, because MovimentoMag.Id is read
                // afterwards as the parent key of every article, account and VAT line.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(MovimentoMag, true);
                // The lists are replaced with empty ones so that the final save carries only the
                // lines rebuilt below.
                MovimentoMag.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                MovimentoMag.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                // Inside this loop, a continue drops only the current article row. The header,
                // already saved above, and the other rows are still imported.
                foreach (ExportMovimentimagazzinoarticoli itema in item.ListaArticoli)
                {
                    Movimentimagazzinoarticoli articolomag = new Movimentimagazzinoarticoli();
                    GestioneDB.CopiaProprieta(itema, articolomag);
                    articolomag.Id = 0;
                    articolomag.IdMovimentoMagazzino = MovimentoMag.Id;
                    if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Codice.Replace(" ", "") == itema.DocumentoMagazzino.Replace(" ", "")) == null)
                    {
                        MessageBox.Show("Manca codice documento " + itema.DocumentoMagazzino, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        continue;
                    }
                    else articolomag.IdDocumentoMagazzino = ListaDocumentiMagazzino.First(x => x.Codice.Replace(" ", "") == itema.DocumentoMagazzino.Replace(" ", "")).Id;
                    // The check reads the Id on the copied row, not on the export item. A row
                    // whose exported Id is empty keeps it empty and needs no code match.
                    if (!FunzioniNumeriche.IsNullOrZero(articolomag.IdArticolo))
                    {
                        if (ArticoliRicerca.FirstOrDefault(x => x.Codice == itema.CodiceArticolo) == null)
                        {
                            MessageBox.Show("Manca codice articolo " + itema.CodiceArticolo, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            continue;
                        }
                        else articolomag.IdArticolo = ArticoliRicerca.First(x => x.Codice == itema.CodiceArticolo).Id;
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(articolomag.IdUnitaMisura))
                    {
                        if (ListaUnitaMisure.FirstOrDefault(x => x.Codice == itema.CodiceUnitaMisura) == null)
                        {
                            MessageBox.Show("Manca codice UM " + itema.CodiceUnitaMisura, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            continue;
                        }
                        else articolomag.IdUnitaMisura = ListaUnitaMisure.First(x => x.Codice == itema.CodiceUnitaMisura).Id;
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(articolomag.IdDeposito))
                    {
                        if (ListaDepositi.FirstOrDefault(x => x.Codice == itema.CodiceDeposito) == null)
                        {
                            MessageBox.Show("Manca codice deposito articolo " + itema.CodiceDeposito, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            continue;
                        }
                        else articolomag.IdDeposito = ListaDepositi.First(x => x.Codice == itema.CodiceDeposito).Id;
                    }
                    if(!FunzioniNumeriche.IsNullOrZero(articolomag.IdSottoconto))
                    {
                        if (ListaSottoconti.FirstOrDefault(x => x.Codice == itema.CodiceSottoconto) == null)
                        {
                            MessageBox.Show("Manca codice sottoconto " + itema.CodiceSottoconto.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            continue;
                        }
                        else articolomag.IdSottoconto = ListaSottoconti.First(x => x.Codice == itema.CodiceSottoconto).Id;
                    }
                    // The row is saved before its stock levels are written, because esistenza
                    // links to articolomag.Id.
                    LibreriaMagazzino.MovimentiMagazzino.AggiornaRigo(articolomag);
                    // Stock levels are imported only for the listed license values or in debug
                    // mode. For every other license the rows are saved without them.
                    if ((InfoGlobali.LicenzaUso == "156" || InfoGlobali.LicenzaUso == "157" || InfoGlobali.LicenzaUso == "289" || InfoGlobali.LicenzaUso == "451") || InfoGlobali.ModalitaDebug)
                    {
                        // Only rows that carry an article get stock levels. A level is linked to
                        // the row when bridator article code matches.
                        if (itema.IdArticolo != null && itema.IdArticolo != 0)
                        {
                            foreach (Movimentimagazzinoesistenza iteme in item.ListaEsistenza.Where(x => x.CodiceArticolo == itema.CodiceArticolo))
                            {
                                // First throws if no local deposit has the exported code, and that
                                // exception ends the whole import from this point.
                                Deposito depositoe = ListaDepositi.First(x => x.Codice == iteme.CodiceDeposito);
                                Movimentimagazzinoesistenza esistenza = new Movimentimagazzinoesistenza();
                                esistenza.Idmovimentimagazzinoarticoli = articolomag.Id;
                                esistenza.IdDeposito = depositoe.Id;
                                esistenza.CodiceDeposito = depositoe.Codice;
                                esistenza.Esistenza = iteme.Esistenza;
                                provider.AggiornaEsistenza(esistenza);
                            }
                        }
                    }
                }
                // Account lines are only collected here. They are saved with the movement's final
                // save. The sub-account is remapped only when the copied Id is nonzero, and First
                // throws if no local code matches.
                foreach (ExportMovimentimagazzinoconti itemc in item.ListaConti)
                {
                    Movimentimagazzinoconti contomag = new Movimentimagazzinoconti();
                    GestioneDB.CopiaProprieta(itemc, contomag);
                    contomag.Id = 0;
                    contomag.IdMovimentiMagazzino = MovimentoMag.Id;
                    if (!FunzioniNumeriche.IsNullOrZero(contomag.IdSottoconto)) contomag.IdSottoconto = ListaSottoconti.First(x => x.Codice == itemc.CodiceSottoconto).Id;
                    MovimentoMag.ListaMovimentiConti.Add(contomag);
                }
                // VAT lines need no code remapping. They get a new Id and the parent key, then
                // wait for the final save.
                foreach (ExportMovimentimagazzinoiva itemi in item.ListaIva)
                {
                    Movimentimagazzinoiva ivamag = new Movimentimagazzinoiva();
                    GestioneDB.CopiaProprieta(itemi, ivamag);
                    ivamag.Id = 0;
                    ivamag.IdMovimentiMagazzino = MovimentoMag.Id;
                    MovimentoMag.ListaMovimentiIva.Add(ivamag);
                }
                // The second save, with false, runs once the account and VAT lists are complete.
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(MovimentoMag, false);
            }
            // The reload and the success message appear even if some movements or rows were
            // skipped with an error message.
            LeggiMovimenti();
            MessageBox.Show("Importazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        #endregion
        #region Movimentazione Import
        /// <summary>
        /// Resets every field of the import page and then shows the page. The order matters only in
        /// that the defaults are set before VediPage displays them.
        /// </summary>
        internal void MovimentazioneImport()
        {
            // Parameter table "IMPFP" is read fresh on every opening, so changes made since the
            // last opening are picked up.
            ListaTabellaImportFP = TabellaParametri.LetturaTabella<TabellaImportFP>("IMPFP", new TabellaImportFP());
            // The blank entry at position 0 has Id 0 and acts as "no supplier chosen". It matches
            // IdTabellaImportFP = 0 below.
            ListaTabellaImportFP.Insert(0, new TabellaImportFP());
            IdTabellaImportFP = 0;
            ImportFP = new TabellaImportFP();
            DataDocumentoImport = null;
            NumeroDocumentoImport = string.Empty;
            DataConsegnaImport = null;
            CodiceArticoloImport = string.Empty;
            CodiceBarraImport = string.Empty;
            DescrizioneImport = string.Empty;
            // The default document is the first one with TipoRichiesta "F" and CarichiQuantita
            // "+". If there is none, it stays null.
            DocumentoMagazzinoCorrente = ListaDocumentiMagazzino.FirstOrDefault(x => x.TipoRichiesta == "F" && x.CarichiQuantita == "+");
            DepositoCorrente = ListaDepositi.FirstOrDefault(x => x.Id == InfoGlobali.IdDepositoPredefinito);
            // A count of 2 means the blank entry plus exactly one real setting, which is then
            // preselected. With two or more real settings the user must choose.
            if (ListaTabellaImportFP.Count() == 2)
            {
                ImportFP = ListaTabellaImportFP.First(x => x.Id != 0);
                IdTabellaImportFP = ImportFP.Id;
            }
            FileFatturaImport = string.Empty;
            InfoPage.VediPage<UCMovimentiMagazzinoImport>(ListaUC, this);
        }
        /// <summary>
        /// Closes the import page and rereads the movements, so anything imported while the page
        /// was open appears in the list.
        /// </summary>
        internal void EsciPageImport()
        {
            InfoPage.EsciPage(ListaUC);
            LeggiMovimenti();
        }
        /// <summary>
        /// The import format comes from the selected setting and defaults to "TXT" when TipoImport
        /// is empty. A format other than TXT or FE skips both branches and only rereads the import
        /// data.
        /// </summary>
        internal void ScegliFileFatturaImport()
        {
            string formato = "TXT";
            if (!string.IsNullOrEmpty(ImportFP.TipoImport))
                formato = ImportFP.TipoImport;
            switch (formato)
            {
                case "TXT":
                    {
                        string[] sceltaFile = Varie.SceltaFile(formato);
                        // A null result means the user cancelled the file choice. The method
                        // returns before LeggiDataImport, so the previous import data stays on
                        // screen.
                        if (sceltaFile == null) return;
                        FileFatturaImport = sceltaFile[0];
                        break;
                    }
                case "FE":
                    {
                        // LeggiFE must run before the dialog is built, because it creates VVMFE
                        // and fills ListaTabellaFe, both used below.
                        LeggiFE();
                        WPFMovimentiMagazzinoFEAcquisto dialog = new WPFMovimentiMagazzinoFEAcquisto(this);
                        // TipoInvio is "D" in both branches. Only the visibility and enabling of
                        // the send-type controls depend on VVMFE.Debug.
                        if (VVMFE.Debug)
                        {
                            TipoInvio = "D";
                            dialog.lblTipoInvio.Visibility = Visibility.Visible;
                            dialog.cmbTipoInvio.Visibility = Visibility.Visible;
                            dialog.cmbTipoInvio.IsEnabled = true;
                        }
                        else
                        {
                            TipoInvio = "D";
                            dialog.lblTipoInvio.Visibility = Visibility.Hidden;
                            dialog.cmbTipoInvio.Visibility = Visibility.Hidden;
                            dialog.cmbTipoInvio.IsEnabled = false;
                        }
                        VVMFE.ListaTabellaFE = ListaTabellaFe;
                        // The test flag is set before the dialog opens. With TipoInvio just set to
                        // "D", it stays false at this point.
                        VVMFE.swInvioTest = false;
                        if (TipoInvio == "T")
                            VVMFE.swInvioTest = true;
                        dialog.ShowDialog();
                        break;
                    }
            }
            LeggiDataImport();
        }
        /// <summary>
        /// Loads the received electronic documents of the supplier whose code is in
        /// ImportFP.Codice. For each one whose XML file exists, it fills TotaleDocumento, then
        /// sorts the list by reception time.
        /// </summary>
        private void LeggiFE()
        {
            ListaTabellaFe = null;
            // ImportFP.Codice is converted to an integer to compare with the numeric supplier
            // code, e.g. "00042" matches code 42.
            ClientiFornitori cliFor = ListaClientiFornitori.FirstOrDefault(x => x.Codice == Convert.ToInt32(ImportFP.Codice));
            FERicercaAnagrafica = cliFor.RagionprineVane;
            ListaTabellaFe = provider.GetTabellaFe(AziendaCorrente.Id,cliFor.IdAnagrafica);
            // A new provider and view model are created on every call, so any state of a previous
            // electronic-invoice session is discarded.
            ProviderFE = new FatturazioneElettronicaProvider();
            VVMFE = new FatturazioneElettronicaVVM(ProviderFE);
            string path = VVMFE.FormazioneDirectory();
            // The working directory is created if missing, so the later File.Exists checks run
            // against an existing folder.
            if (!Directory.Exists(path)) Directory.CreateDirectory(path);
            foreach (var item in ListaTabellaFe)
            {
                // This local PercorsoFile hides the class member of the same name inside the loop.
                // It holds the XML path of the current entry.
                string PercorsoFile = VVMFE.CreaPercorsoXML(item);
                // An entry whose XML file is absent keeps whatever TotaleDocumento the provider
                // returned and is still listed.
                if (File.Exists(PercorsoFile))
                {
                    // The key read for the entry's Id is passed to DeserializeFE together with the
                    // stored version and document type. After that call, FormatoXml and
                    // VersioneXml select which deserialized object to read.
                    string Chiave = ProviderFE.LeggiJson(item.Id);
                    VVMFE.DeserializeFE(PercorsoFile, Chiave, item.Versione,item.TipoDocumento);
                    // "ORD" documents take the declared total of the first body. "SEM" documents
                    // add up the Importo of all goods and services lines in the first body. Other
                    // formats or versions leave the total unchanged.
                    switch (VVMFE.FormatoXml)
                    {
                        case "ORD":
                            switch (VVMFE.VersioneXml)
                            {
                                case "v1.2":
                                    item.TotaleDocumento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                case "v1.2.1":
                                    item.TotaleDocumento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                case "v1.2.2":
                                    item.TotaleDocumento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                                case "v1.2.3":
                                    item.TotaleDocumento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                    break;
                            }
                            break;
                        case "SEM":
                            switch (VVMFE.VersioneXml)
                            {
                                case "v1.0":
                                    // Example: lines with Importo 100 and 22.5 give a
                                    // TotaleDocumento of 122.5.
                                    item.TotaleDocumento = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                    break;
                                case "v1.0.1":
                                    item.TotaleDocumento = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                    break;
                                case "v1.0.2":
                                    item.TotaleDocumento = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                    break;
                            }
                            break;
                    }
                }
            }
            // The list is replaced by a new collection ordered by DataOraRicezione ascending, so
            // the oldest received document comes first.
            ListaTabellaFe = new ObservableCollection<Tabellafe>(ListaTabellaFe.OrderBy(x => x.DataOraRicezione));
        }
        /// <summary>
        /// Applies the supplier setting chosen in the combo and refreshes the import data. Choosing
        /// the blank entry (Id 0) keeps the previous ImportFP rather than clearing it.
        /// </summary>
        internal void SceltaFornitoreImport()
        {
            if (IdTabellaImportFP != 0)
                ImportFP = ListaTabellaImportFP.First(x => x.Id == IdTabellaImportFP);
            LeggiDataImport();
        }
    }
    #endregion
    #endregion
}
