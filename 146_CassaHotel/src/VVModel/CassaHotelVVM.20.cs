/*
 * Exports the chosen client's invoices to a spreadsheet and CSV, splits a booking deposit across
 * reservations, opens the data-entry dialog that suits the current document's type, and connects
 * the list of stored electronic invoices to the electronic-invoicing view model. FileBavel copies
 * an embedded workbook template, fills one row per priced invoice line through FunzioniExcel, and
 * keeps the output only if at least one row was written. CercaPrenotazioniAcconto always ends by
 * calling CalcolaPrenotazioniAccontoResiduo, which recomputes the attributed and residual deposit
 * amounts. GestioneDatiFe hands receipts ("RF") to GestioneDatiRT, and both call AggiornaContante
 * only after the dialog is confirmed. ImportaFE creates ProviderFE and VVMFE, which
 * VisualizzaDocumento, ScaricaAttach, NonRegistrare and RegistraFE rely on, so it has to run
 * before them.
 */
using System;
using Microsoft.Win32;
using System.IO;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows;
using Libreria;
using Libreria.Model;
using Libreria.MetodiEstesi;
using System.Data.Common;
using Libreria.GestioneDB;
using LibreriaStampe.Reporter;
using LibreriaStampe.Stampe;
using LibreriaStampe.Models;
using System.ComponentModel;
using System.Windows.Controls;
using Libreria.FunzioniGenerali;
using System.Collections.ObjectModel;
using FatturazioneElettronica.VVModel;
using FatturazioneElettronica.DataAccess;
using static Libreria.FunzioniNumeriche;
using CassaHotel.VVModel.Stampe.CassaHotel;

using INS;
using QrRT;
using ADM.Model;
using ALL_Interfaces;
using Controlli.VVModels;
using System.Xml.Serialization;
using Libreria.VVControls;
using System.Security.Cryptography.X509Certificates;
using FatturazioneElettronica.Model;

using Preventivighost = CassaHotel.Model.Preventivighost;
using NotificaPerSdi = FatturazioneElettronica.Model.NotificaPerSdi;
using Strutturericettive = CassaHotel.Model.Strutturericettive;
using FeDCiclopagamento = FatturazioneElettronica.Model.DCiclopagamento;
using CassaHotel.Model;
using CassaHotel.DataAccess;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        internal void FileBavel()
        {
            // Id of the first department with TipoProduzione 1; further down, detail lines from
            // this department are labelled "Accommodation" and all others "Other".
            int idRepartoCamere = ListaRepartiCompleta.FirstOrDefault(x => x.TipoProduzione == 1).Id;

            // The dialog sets CliforCorrente; if it is still null afterwards, nothing is
            // generated.
            WPFCassaHotelClifor wndClifor = new WPFCassaHotelClifor(this);
            wndClifor.ShowDialog();
            if (CliforCorrente == null)
                return;
            var _assembly = GetType().Assembly;
            // The workbook template is embedded in the assembly and is copied again on every run,
            // so each export starts from an unfilled template.
            Stream _imageStream = _assembly.GetManifestResourceStream("CassaHotel.BaVel.xls");
            string percorsocartellastampabavel = string.Empty;

            // Builds the UNC path \\server\share\Telematici\BaVel from the global server and
            // shared-folder names, and creates the folder when it is missing.
            percorsocartellastampabavel = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\BaVel";

            if (!Directory.Exists(percorsocartellastampabavel))
                Directory.CreateDirectory(percorsocartellastampabavel);

            // Both file names come from DataFiltro as yyyyMMdd, so another run for the same day
            // overwrites the earlier XLS and replaces its CSV.
            string percorsobavel = 
            percorsocartellastampabavel + "\\" + DataFiltro.ToString("yyyyMMdd") + ".XLS";
            string percorsobavelcsv = 
            percorsocartellastampabavel + "\\" + DataFiltro.ToString("yyyyMMdd") + ".CSV";

            // The whole template is read into memory with a single Read call and then written over
            // any existing XLS through FileMode.Create.
            byte[] imageData = new byte[_imageStream.Length];
            _imageStream.Read(imageData, 0, imageData.Length);
            // Write file to disk
            FileStream fileStream = new FileStream(percorsobavel, FileMode.Create);
            fileStream.Write(imageData, 0, imageData.Length);
            fileStream.Flush();
            fileStream.Close();
            // An old CSV is deleted first, so a run that writes no rows does not leave the
            // previous export behind.
            if (File.Exists(percorsobavelcsv))
                File.Delete(percorsobavelcsv);

            FunzioniExcel fex = new FunzioniExcel(percorsobavel);
            // indice is both the number of rows written and the Excel row number, so data starts
            // at row 1, e.g. the third priced line goes to A3..AC3.
            int indice = 0;
            string riga = string.Empty;
            string prenotazione = string.Empty;
            string booking = string.Empty;
            // swinserito records whether any row was written; it decides whether a CSV is saved
            // and whether the XLS is kept.
            bool swinserito = false;
            foreach (Cassa c in ListaCassa)
            {
                if (c.TipoDocumento == "FT")
                {
                    // Each invoice ("FT") in ListaCassa is loaded again through
                    // CaricaDatiCassaBavel to get its detail lines together with its client and
                    // account-holder ids.
                    Cassa cc = provider.CaricaDatiCassaBavel(c.Id);
                    // Only invoices whose client and account holder both match the selected Clifor
                    // are exported.
                    if (cc.IdCliente == CliforCorrente.Id && 
                        cc.IdAnagraficaIntestatario == CliforCorrente.IdAnagrafica)
                    {
                        // For TipoCalcolo "M" the reservation name comes from the provider;
                        // otherwise prenotazione keeps the value it last received, from an earlier
                        // document or from a "rif." line.
                        if (cc.TipoCalcolo == "M")
                            prenotazione = provider.LeggiNomePrenotazione(cc.IdPrenotazioni);
                        foreach (Cassadettaglio cd in cc.ListaDettaglio)
                        {
                            // Only lines with a non-zero value become rows; lines with a zero
                            // value are instead checked for reference text that sets the
                            // reservation name for the rows that follow.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(cd.Valore))
                            {
                                indice++;
                                riga = indice.ToString();
                                fex.ScriviCella("A" + riga, "Y");
                                fex.ScriviCella("B" + riga, 0);//Codice agenzia
                                fex.ScriviCella("C" + riga, "D");
                                // The document number gets a sectional prefix only when Sezionale
                                // is not 1, plus the property's receipt suffix when one is set;
                                // e.g. Sezionale 2, number 15 and suffix "A" give "2/15/A", while
                                // Sezionale 1 with no suffix gives "15".
                                string numdoc = string.Empty;
                                if(cc.Sezionale != 1)
                                    numdoc += cc.Sezionale.ToString() + "/";
                                numdoc += cc.NumeroDocumento;
                                if(!string.IsNullOrEmpty(StrutturaFiltro.SuffissoRicevute))
                                    numdoc += "/" + StrutturaFiltro.SuffissoRicevute;
                                fex.ScriviCella("D" + riga, numdoc);
                                // Dates are written as text in the current culture's short date
                                // format, so the cells keep that exact string.
                                fex.ScriviCellaTesto("F" + riga, cc.DataDocumento.ToShortDateString());
                                if (cd.IdReparto == idRepartoCamere)
                                    fex.ScriviCella("G" + riga, "Accommodation");
                                else
                                    fex.ScriviCella("G" + riga, "Other");
                                fex.ScriviCellaTesto("H" + riga, cd.Voucher);
                                fex.ScriviCella("J" + riga, cd.DescrizioneVisuale);
                                fex.ScriviCella("K" + riga, prenotazione);
                                fex.ScriviCellaTesto("M" + riga, cd.DataInizio.ToShortDateString());
                                fex.ScriviCellaTesto("N" + riga, cd.DataFine.ToShortDateString());
                                fex.ScriviCella("O" + riga, cd.Quantita);
                                fex.ScriviCella("P" + riga, cd.ValoreUnitario);
                                fex.ScriviCella("Q" + riga, "Units");
                                fex.ScriviCella("R" + riga, "Pax");
                                fex.ScriviCella("S" + riga, "EUR");
                                fex.ScriviCella("T" + riga, cd.Sconto);
                                fex.ScriviCella("U" + riga, cd.Valore);
                                fex.ScriviCella("V" + riga, "IVA");
                                fex.ScriviCella("W" + riga, 0);
                                fex.ScriviCella("AA" + riga, cc.TotaleDocumento);
                                fex.ScriviCella("AC" + riga, "booking");
                                swinserito = true;
                            }
                            else if (!string.IsNullOrEmpty(cd.Descrizione) && cd.Descrizione.ToLower().StartsWith("rif."))
                            {
                                // The reservation text is everything from 16 characters after the
                                // start of " del " to the end; e.g. with " del " at index 10, the
                                // text is taken from index 26 onwards.
                                int posrif = cd.Descrizione.ToLower().IndexOf(" del ");
                                prenotazione = cd.Descrizione.Substring(posrif + 16, cd.Descrizione.Length - posrif - 16);
                            }
                            else if (!string.IsNullOrEmpty(cd.Descrizione) && cd.Descrizione.ToLower().Contains("booking ref."))
                            {
                                int posrif = cd.Descrizione.ToLower().IndexOf("booking ref.");
                                booking = cd.Descrizione.Substring(posrif + 12, cd.Descrizione.Length - posrif - 12);
                            }
                        }
                    }
                }
            }

            fex.Save();
            // The XLS is always saved; a CSV copy is produced only when rows were written.
            if (swinserito)
                fex.SaveAsCsv(percorsobavelcsv);
            fex.Close();

            if (swinserito)
            {
                MessageBox.Show("Generazione terminata!", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Information);
            }
            else
            {
                // With no rows, the XLS copied from the template is deleted, so only exports with
                // data remain in the folder.
                File.Delete(percorsobavel);
                MessageBox.Show("Nessun invoice registrato!", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        internal void CercaPrenotazioniAcconto()
        {
            // Loads the reservation deposits for the current cash document within the filter's
            // date range.
            ListaPrenotazioniAcconti = provider.CaricaPrenotazioniAcconti(CassaCorrente, 
                DataInizioFiltro, DataFineFiltro);
            if (ListaPrenotazioniAcconti.Count() != 0)
            {
                if (MessageBox.Show("Vuoi la ripartizione automatica dell'acconto?", 
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    // Counts the entries that have neither an amount nor an attributed amount;
                    // these are the only ones that receive a share.
                    int conta = ListaPrenotazioniAcconti.Count(x => Libreria.FunzioniNumeriche.IsNullOrZero(x.Importo)
                        && Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoAttribuito));
                    if(conta != 0)
                    {
                        // Remaining amount = document total minus the sum of amounts already
                        // attributed, e.g. 100 - 40 = 60.
                        decimal? importo =
                            Libreria.FunzioniNumeriche.SottraiValore(CassaCorrente.TotaleDocumento,
                                ListaPrenotazioniAcconti.Sum(s => s.ImportoAttribuito));
                        if (importo != null && importo > 0)
                        {
                            // The remainder is split evenly and rounded to 2 decimals, e.g. 60
                            // over 3 entries gives 20 each, while 100 over 3 gives 33.33 each,
                            // leaving 0.01 that shows up in AccontoResiduo.
                            decimal importodiviso = Libreria.FunzioniNumeriche.Arrotonda((decimal)importo/conta, 2);
                            foreach (PrenotazioniAcconti pa in ListaPrenotazioniAcconti
                                .Where(x => Libreria.FunzioniNumeriche.IsNullOrZero(x.Importo)
                        && Libreria.FunzioniNumeriche.IsNullOrZero(x.ImportoAttribuito)))
                            {
                                pa.Importo = importodiviso;
                            }
                        }
                    }
                }
            }
            // Runs whether or not the split was accepted, so the totals always reflect the current
            // list.
            CalcolaPrenotazioniAccontoResiduo();
        }
        /// <summary>
        /// Sums both ImportoAttribuito and Importo of every entry into AccontoAttribuito, starting
        /// from null, and sets AccontoResiduo to the document total minus that sum; e.g. total 100
        /// with 40 attributed and 2×20 assigned gives a residual of 20.
        /// </summary>
        internal void CalcolaPrenotazioniAccontoResiduo()
        {
            AccontoAttribuito = null;
            foreach(PrenotazioniAcconti pa in ListaPrenotazioniAcconti)
            {
                AccontoAttribuito = Libreria.FunzioniNumeriche.AggiungiValore(AccontoAttribuito, pa.ImportoAttribuito);
                AccontoAttribuito = Libreria.FunzioniNumeriche.AggiungiValore(AccontoAttribuito, pa.Importo);
            }
            AccontoResiduo = Libreria.FunzioniNumeriche.SottraiValore(CassaCorrente.TotaleDocumento, AccontoAttribuito);
        }
        internal void GestioneDatiFe()
        {
            // Receipts go to the fiscal-receipt dialog, invoices and credit notes ("FT"/"NC") to
            // the electronic-invoice dialog, and any other type opens nothing.
            if (CassaCorrente.TipoDocumento == "RF")
            {
                GestioneDatiRT();
            }
            else if (CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC")
            {
                // DatiFe and DatiFeDoc are created when missing, so the dialog opened next always
                // receives objects it can fill.
                if (CassaCorrente.DatiFe == null)
                    CassaCorrente.DatiFe = new Datife();
                if (CassaCorrente.DatiFeDoc == null)
                    CassaCorrente.DatiFeDoc = new Datifedocumenti();
                WPFCassaHotelDatiFe wndDatiFE = new(this);
                wndDatiFE.ShowDialog();
                // A null DialogResult means the window closed without a result, so nothing more is
                // done; only a true result refreshes the cash amount.
                if (wndDatiFE.DialogResult == null)
                    return;
                if((bool)wndDatiFE.DialogResult)
                    AggiornaContante();
            }
        }
        internal void GestioneDatiRT()
        {
            WPFCassaHotelDatiRT wndDatiRT = new(this);
            wndDatiRT.ShowDialog();
            if (wndDatiRT.DialogResult == null)
                return;

            if ((bool)wndDatiRT.DialogResult)
            {
                // A PDF receipt requires both an email address and an account holder; if either is
                // missing, the PDF flag is cleared with an error message, but the confirmation
                // still goes through to AggiornaContante.
                if (DatiRT.swStampaPdf == true && string.IsNullOrEmpty(DatiRT.IndirizzoEmail))
                {
                    MessageBox.Show("Per creare lo scontrino in PDF è obbligatorio inserire un'indirizzo E-mail",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    DatiRT.swStampaPdf = false;
                }
                if (DatiRT.swStampaPdf == true && Libreria.FunzioniNumeriche.IsNullOrZero(CassaCorrente.IdAnagraficaIntestatario))
                {
                    MessageBox.Show("Per creare lo scontrino in PDF è obbligatorio inserire un intestatario conto",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    DatiRT.swStampaPdf = false;
                }
                AggiornaContante();
            }
        }
        #region // FATTURE ELETTRONICHE
        internal void ImportaFE()
        {
            // Loads the electronic-invoice records of the property's company; when there are none,
            // no view model is created and no window opens.
            ListaTabellaFe = provider.GetTabellaFe((int)StrutturaFiltro.IdAzienda);
            if (ListaTabellaFe != null && ListaTabellaFe.Count() != 0)
            {
                ProviderFE = new FatturazioneElettronicaProvider();
                VVMFE = new FatturazioneElettronicaVVM(ProviderFE);
                // The list is re-sorted so the most recently received records come first.
                ListaTabellaFe = new ObservableCollection<Tabellafe>(ListaTabellaFe.OrderByDescending(x => x.DataOraRicezione));

                WPFCassaHotelFEAcquisto wndFeAcquisto = new WPFCassaHotelFEAcquisto(this);
                // TipoInvio is set to "D" in both branches; only in debug mode are the send-type
                // label and combo shown and enabled.
                if (VVMFE.Debug)
                {
                    TipoInvio = "D";
                    wndFeAcquisto.lblTipoInvio.Visibility = Visibility.Visible;
                    wndFeAcquisto.cmbTipoInvio.Visibility = Visibility.Visible;
                    wndFeAcquisto.cmbTipoInvio.IsEnabled = true;
                }
                else
                {
                    TipoInvio = "D";
                    wndFeAcquisto.lblTipoInvio.Visibility = Visibility.Collapsed;
                    wndFeAcquisto.cmbTipoInvio.Visibility = Visibility.Collapsed;
                    wndFeAcquisto.cmbTipoInvio.IsEnabled = false;
                }
                VVMFE.ListaTabellaFE = ListaTabellaFe;
                VVMFE.swInvioTest = false;
                // swInvioTest follows TipoInvio; the same sync is repeated by the methods below
                // before they call VVMFE.
                if (TipoInvio == "T")
                    VVMFE.swInvioTest = true;
                wndFeAcquisto.ShowDialog();
            }
        }
        internal void VisualizzaDocumento(int? idtabellafe)
        {
            VVMFE.swInvioTest = false;
            if (TipoInvio == "T")
                VVMFE.swInvioTest = true;
            Tabellafe tfe = ProviderFE.GetTabellaFe((int)idtabellafe);
            // The record is loaded from ProviderFE, and the string returned for its id is passed
            // together with the record to the external viewer.
            string v = VVMFE.VisualizzaDocumentoEsterno(idtabellafe);
            VVMFE.VisualizzazioneDocumentoEsterno(v, tfe);
        }
        public void ScaricaAttach(int? idtabellafe)
        {
            VVMFE.swInvioTest = false;
            if (TipoInvio == "T")
                VVMFE.swInvioTest = true;
            VVMFE.ScaricaAttach(idtabellafe);
        }
        public void NonRegistrare(int? idtabellafe)
        {
            VVMFE.NonRegistrare(idtabellafe);
        }
        internal void RegistraFE(int? idtabellafe)
        {
            // The record must be in ListaTabellaFe; First throws if the id is not found.
            Tabellafe tfe = ListaTabellaFe.First(x => x.Id == idtabellafe);
            
            string p = VVMFE.CreaPercorsoXML(tfe);
            // Both flags are set on VVMFE before CreaHtml so that the HTML step runs in
            // external-call and register mode.
            VVMFE.swRichiamoEsterno = true;
            VVMFE.swRegistraPN = true;
            string e = VVMFE.CreaHtml(p, "FE");
            RegistraXml(p);
            // Closes the document window left open by VVMFE, if there is one.
            if(VVMFE.WDoc != null)
                VVMFE.WDoc.Close();

            // Links the electronic-invoice record to the current cash document through its source
            // id.
            provider.AggiornaIdProvenienza(idtabellafe, CassaCorrente.Id);
        }
        #endregion
    }
}
