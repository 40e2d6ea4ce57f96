using AcquisizioneFrontOffice.Data;
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows;
using Controlli;
using LibreriaContabilita.DataAccess;
using LibreriaMagazzino.Models;
using LibreriaMagazzino.DataAccess;
using Microsoft.EntityFrameworkCore.Infrastructure;
using LibreriaMagazzino.ModelView;
using LibreriaHotel.ModelView;
using LibreriaHotel.DataAccess;
using System.Xml.Serialization;
using LibreriaHotel;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {  
        /// <summary>
        /// Writes one fixed-width customer record to swclienti for the customer of item, creating
        /// the Clifor first when the registry has none for bridator Anagrafica. Each customer code is
        /// written at most once, tracked in ListaClientiBP.
        /// </summary>
        private void EsportaContabilitaBPointCliente(CassaEsporta item, StreamWriter swclienti)
        {
            // ListaClientiBP is created only once and then kept, so a customer code already
            // written by an earlier call is skipped for the rest of the export.
            if (ListaClientiBP == null)
                ListaClientiBP = new ObservableCollection<int>();

            // Both working objects are replaced on every call; for RF receipts they are not filled
            // in, so the record written is built from a blank Anagrafica and a new Clifor's code.
            CliforCorrente = new Clifor() ;
            AnagraficaCorrente = new Anagrafica() ;

            // Receipts (RF) skip the customer lookup entirely.
            if(item.TipoDocumento != "RF")
            {
                // The record built below reads from AnagraficaCorrente, not from item.Anagrafica.
                GestioneDB.CopiaProprieta<Anagrafica, Anagrafica>(item.Anagrafica, AnagraficaCorrente);

                // A non-zero Id means the document already carries a registered customer, which is
                // taken as is.
                if (item.Clifor.Id != 0)
                {
                    GestioneDB.CopiaProprieta<Clifor, Clifor>(item.Clifor, CliforCorrente);
                }    
                else
                {
                    // Looks up an existing customer/supplier linked to the same Anagrafica; if
                    // several match, the first in the list is used.
                    ClientiFornitori cf = ListaClientiFornitori.FirstOrDefault(x => x.IdAnagrafica == AnagraficaCorrente.Id);
                    if(cf != null)
                    {
                        CliforCorrente = provider.LeggiClifor(cf.Id);
                    }    
                    else
                    {
                        // No customer exists yet: a new one gets the next number from the CLIFOR
                        // numbering, every grouping and invoice-charge flag off, and the default
                        // activity sector.
                        CliforCorrente = new Clifor();
                        CliforCorrente.IdAnagrafica = AnagraficaCorrente.Id;
                        CliforCorrente.Codice = Varie.GetNumerazione("CLIFOR", 0, 0, 0, 0,"",true);
                        CliforCorrente.swCalcoloSpeseFattura = false;
                        CliforCorrente.swRaggruppamentoDDT = false;
                        CliforCorrente.swRaggruppamentoOrdini = false;
                        CliforCorrente.swRaggruppamentoEffetti = false;
                        CliforCorrente.swRaggruppamentoDestinazioni = false;
                        CliforCorrente.swIndirizzoRibaResidenza = false;
                        // First throws if no sector in ListaSettoriAttivita is marked as default,
                        // so the insert below is never reached.
                        CliforCorrente.IdSettoreAttivita = ListaSettoriAttivita.First(x => x.swPredefinito == true).Id;
                        provider.InsertClifor(CliforCorrente);
                        // Reloading the list lets a later document for the same Anagrafica find
                        // this Clifor at the lookup above instead of inserting a second one.
                        ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
                        // Copies the stored Clifor, with bridator new Id, back onto item so the export
                        // lines that follow see a registered customer.
                        GestioneDB.CopiaProprieta<Clifor, Clifor>(CliforCorrente, item.Clifor);
                    }
                }

            }

            // IndexOf returns -1 only for a code not yet written, which keeps one record per
            // customer code.
            if (ListaClientiBP.IndexOf(CliforCorrente.Codice) == -1) 
            {
                string txt = string.Empty;
                // The code is written as six digits, e.g. 42 becomes "000042", followed by tax
                // code (16), VAT number (11), a one-letter subject type and name (50).
                txt = CliforCorrente.Codice.ToString("000000");
                txt += FunzioniStringhe.PadRight(AnagraficaCorrente.CodiceFiscale, 16);
                txt += FunzioniStringhe.PadRight(AnagraficaCorrente.PartitaIva, 11);
                // F marks a natural person, S any other kind of subject.
                if(GestioneAnagrafica.Varie.PersonaFisica(AnagraficaCorrente.TipoSoggetto))
                    txt += "F";
                else
                    txt += "S";
                txt += FunzioniStringhe.PadRight(AnagraficaCorrente.RagionprineVane, 50);

                // Street (28) and house number (7) of the legal address fill separate columns.
                txt += FunzioniStringhe.PadRight(AnagraficaCorrente.IndirizzoLegale, 28);
                txt += FunzioniStringhe.PadRight(AnagraficaCorrente.NumeroCivicoLegale, 7);

                // The legal town is stored as a cadastral code and is written as bridator description;
                // First throws if the code is not in ListaComuni.
                if(!string.IsNullOrEmpty(AnagraficaCorrente.ComuneLegale))
                    txt += FunzioniStringhe.PadRight(RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == AnagraficaCorrente.ComuneLegale).Descrizione, 35);
                else
                    txt += FunzioniStringhe.PadRight("", 35);
                // The postal code takes 5 columns after the 35-column town name.
                txt += FunzioniStringhe.PadRight(AnagraficaCorrente.CapLegale, 5);

                // The remaining ten blocks (35, 20, 20, 20, 4, 35, 2, 1, 4, 2) are written as
                // blanks, 143 columns in all, so later fields keep their positions.
                txt += FunzioniStringhe.PadRight("", 35);
                txt += FunzioniStringhe.PadRight("", 20);
                txt += FunzioniStringhe.PadRight("", 20);
                txt += FunzioniStringhe.PadRight("", 20);
                txt += FunzioniStringhe.PadRight("", 4);
                txt += FunzioniStringhe.PadRight("", 35); 
                txt += FunzioniStringhe.PadRight("", 2);
                txt += FunzioniStringhe.PadRight("", 1);
                txt += FunzioniStringhe.PadRight("", 4);
                txt += FunzioniStringhe.PadRight("", 2);
                
                txt += Environment.NewLine;
                // The code is added to ListaClientiBP only after the write, so a failed write
                // leaves the customer eligible again.
                swclienti.Write(txt);
                ListaClientiBP.Add(CliforCorrente.Codice);
            }    
        }

        /// <summary>
        /// Writes two files in sequence: postings for FT and NC documents, then postings for RF
        /// receipts, both built from ListaCassaEsporta and RaccordoCorrente.
        /// </summary>
        private void EsportaSigla()
        {
            int tipoconto;
            
                // tipoconto is fixed at -1 and is used only as the sign multiplier on the net
                // amount of S lines in the receipt loop.
                tipoconto = -1;

            // Sorting by date, type and number fixes the order of rows in the file; the list is
            // replaced by a new collection, not sorted in place.
            ListaCassaEsporta = new ObservableCollection<CassaEsporta>(ListaCassaEsporta.OrderBy(d => d.DataDocumento).ThenBy(t => t.TipoDocumento).ThenBy(n => n.NumeroDocumento));

            StreamWriter sw=null;
            // In debug mode the file goes into PercorsoFile; otherwise it goes to a fixed shared
            // folder. The name is FT_ plus a yyyyMMddhhmmss timestamp.
            if(InfoGlobali.ModalitaDebug == true)
            {
                sw = new StreamWriter(PercorsoFile + "\\FT_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".TXT");
            }    
            else                           
            {
                sw = new StreamWriter(@"\\fileserver.example\import_2g\FATTURE\FT_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".TXT");
            }    
                
            // Only invoices (FT) and credit notes (NC) go to this file; RF receipts are handled in
            // the second file.
            foreach (var item in ListaCassaEsporta.Where(x => x.TipoDocumento == "FT" || x.TipoDocumento == "NC"))
            {
                // FirstOrDefault yields null when the mapping has no entry for the document type,
                // and the causal lookup below would then throw.
                DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item.TipoDocumento);
                // The row counter restarts for each document, so its rows are numbered 0001, 0002
                // and so on.
                ProgressivoPN = 0;
                string txt;
                string splitpayment, controlloiva;
        
                    // Only general-ledger rows (Tipo "G") of the listed kinds are exported; VAT
                    // and other rows are left out.
                    foreach (var itemc in item.ListaConti.Where(x => (x.TipoConto == "" || x.TipoConto == "U" || x.TipoConto == "A" || x.TipoConto == "S" || x.TipoConto == "SC") && x.Tipo == "G"))
                    {
                        // Both flags default to N; controlloiva carries the whole NumeroFiscale
                        // when one is present, so its width varies.
                        splitpayment = "N";
                        controlloiva = "N";
                        if(string.IsNullOrEmpty(itemc.NumeroFiscale) == false)
                            controlloiva = itemc.NumeroFiscale;
                        // An account is filled in only when the row has none; a row that already
                        // has an account keeps it and its amounts are not split.
                        if (itemc.CodiceConto == 0)
                        {
                            // A posting without an account takes one from the mapping according to
                            // bridator kind: advances, stay, or customers.
                            if ((itemc.TipoConto == "U" || itemc.TipoConto == "A") && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoAcconto) == false)
                                itemc.CodiceConto = RaccordoCorrente.SottocontoAcconto.Value;
                            // SottocontoSoggiorno is read with .Value, which throws if the mapping
                            // leaves it null.
                            if (itemc.TipoConto == null || itemc.TipoConto == "")
                                itemc.CodiceConto = RaccordoCorrente.SottocontoSoggiorno.Value;
                            // For a customer row the tax computed by CalcoloImposta is subtracted
                            // from the stored amount, so Imponibile becomes the net and Imposta
                            // the tax; e.g. if the call returns 18 on 118, the row carries 100 and
                            // 18.
                            if (itemc.TipoConto == "S" && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoClienti) ==false)
                            {
                                itemc.CodiceConto = RaccordoCorrente.SottocontoClienti.Value;
                                decimal imponibile = (decimal)itemc.Imponibile;
                                decimal imposta = Varie.CalcoloImposta(imponibile, itemc.CodiceIva, true);   
                                itemc.Imposta = imposta;
                                itemc.Imponibile = itemc.Imponibile - imposta;    
                                splitpayment = "S";
                            }
                            if(string.IsNullOrEmpty(itemc.NumeroFiscale) == false)
                                splitpayment = "S";      
                        }
                        txt = string.Empty;

                        // Row layout starts with year (4), document number (10), document date
                        // (yyyyMMdd) and the causal code.
                        txt = item.DataDocumento.Year.ToString("0000");
                        txt += FunzioniStringhe.PadRight(item.NumeroDocumento, 10);                  
                        txt += item.DataDocumento.ToString("yyyyMMdd");    
                        
                        // Both document types take the split-payment causal when the customer is
                        // flagged for split payment, otherwise the ordinary one.
                        switch(item.TipoDocumento)
                        {
                            case "FT":
                                if(item.Clifor.swSplitPayment == true)
                                    txt += DocumentoCorrente.TSDescrizioneCausale;
                                else
                                    txt += DocumentoCorrente.Causale;
                                break;
                            case "NC":
                                if(item.Clifor.swSplitPayment == true)
                                    txt += DocumentoCorrente.TSDescrizioneCausale;
                                else
                                    txt += DocumentoCorrente.Causale;
                                break;                           
                        }
                             

                        // Pre-increment makes the first row of each document 0001.
                        txt += (++ProgressivoPN).ToString("0000");
                        txt += FunzioniStringhe.PadRight(item.Anagrafica.CodiceFiscale, 16);
                        // The VAT number here is 12 columns wide, one more than in the customer
                        // record.
                        txt += FunzioniStringhe.PadRight(item.Anagrafica.PartitaIva, 12);
                        txt += FunzioniStringhe.PadRight(item.Anagrafica.RagionprineVane,50 );
                        txt += FunzioniStringhe.PadRight(GestioneAnagrafica.Varie.IndirizzoComuneCompleto(item.Anagrafica.TipologiaIndirizzoLegale, item.Anagrafica.IndirizzoLegale, item.Anagrafica.NumeroCivicoLegale), 40);
                        txt += FunzioniStringhe.PadRight(item.Anagrafica.LocalitaLegale, 40);
                        // First requires the legal town code to be present in ListaComuni; its
                        // province is written in 5 columns.
                        txt += FunzioniStringhe.PadRight(RicercaComuneProvider.ListaComuni.First(x=> x.CodiceCatastale==item.Anagrafica.ComuneLegale).Provincia,5);
                        txt += FunzioniStringhe.PadRight(item.Anagrafica.CapLegale, 5);
                        // Cadastral codes starting with Z denote foreign states, so the locality
                        // is written as the country; otherwise the country is ITALIA.
                        if (item.Anagrafica.ComuneLegale.StartsWith("Z") == true)
                            txt += FunzioniStringhe.PadRight(item.Anagrafica.LocalitaLegale, 50);
                        else
                            txt += FunzioniStringhe.PadRight("ITALIA", 50);
                        txt += FunzioniStringhe.PadRight("", 30);


                        // The ledger account is zero-padded to 10 digits.
                        txt += itemc.CodiceConto.ToString("0000000000");
                        // The VAT mapping row (type V) for the row's VAT code must exist or First
                        // throws; its split-payment VAT code is written in 4 columns.
                        Raccordihotelmovimenti raccordoiva = RaccordoCorrente.ListaMovimenti.First(x => x.Tipo == "V" && x.CodiceIva == itemc.CodiceIva);
                        
                                               
                        txt += FunzioniStringhe.PadRight(raccordoiva.CodiceIvaSplitPayment,4);
                        // Amounts are written unsigned with two decimals and a comma, e.g. -1234.5
                        // becomes "000001234,50"; the sign is carried only by the causal.
                        txt += Math.Abs(FunzioniNumeriche.ToDecimal(itemc.Imponibile)).ToString("000000000.00").Replace(".", ",");
                        txt += (Math.Abs(FunzioniNumeriche.ToDecimal(itemc.Imposta))).ToString("000000000.00").Replace(".", ",");                                               
                        // The row ends with the split-payment flag followed by controlloiva.
                        txt += splitpayment;
                        txt += controlloiva;
                        txt += Environment.NewLine;
                        sw.Write(txt);
                    }
            }

              // The invoice file is closed before the receipt file is opened. Each name carries
              // bridator own timestamp.
              sw.Flush();
              sw.Close();  
              
            /*  SCONTRINI ***********************************************/
            StreamWriter sw1=null;
            // The receipt file follows the same debug rule; outside debug, a mapping whose
            // description starts with ESCURSIONI, in any case, sends it to a separate folder.
            if(InfoGlobali.ModalitaDebug == true)
            {
                sw1 = new StreamWriter(PercorsoFile + "\\SC_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".TXT");
            }     
            else
            {
                if(RaccordoCorrente.Descrizione.ToUpper().StartsWith("ESCURSIONI"))
                    sw1 = new StreamWriter(@"\\fileserver.example\import_2g\SCONTRINI_ESCURSIONI\SC_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".TXT");
                else
                    sw1 = new StreamWriter(@"\\fileserver.example\import_2g\SCONTRINI\SC_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".TXT");
            }    
        
              
            // ListaCassaEsporta is sorted again by the same keys before the receipt loop.
            ListaCassaEsporta = new ObservableCollection<CassaEsporta>(ListaCassaEsporta.OrderBy(d => d.DataDocumento).ThenBy(t => t.TipoDocumento).ThenBy(n => n.NumeroDocumento));
            foreach (var item in ListaCassaEsporta.Where(x => x.TipoDocumento == "RF"))
            {
                DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item.TipoDocumento);
                ProgressivoPN = 0;
                // First pass writes one S row per general-ledger row of the receipt.
                foreach (var itemc in item.ListaConti.Where(x => (x.TipoConto == "" || x.TipoConto == "U" || x.TipoConto == "A" || x.TipoConto == "S" || x.TipoConto == "SC") && x.Tipo == "G"))
                {
                    if (itemc.CodiceConto == 0)
                    {
                        // Accounts are chosen as in the invoice loop.
                        if ((itemc.TipoConto == "U" || itemc.TipoConto == "A") && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoAcconto) == false)
                            itemc.CodiceConto = RaccordoCorrente.SottocontoAcconto.Value;
                        if (itemc.TipoConto == null || itemc.TipoConto == "")
                            itemc.CodiceConto = RaccordoCorrente.SottocontoSoggiorno.Value;
                        if (itemc.TipoConto == "S" && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoClienti) == false)
                        if (itemc.TipoConto == "S" && FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.SottocontoClienti) == false)
                        {
                            // For receipts both amounts are turned negative: if CalcoloImposta
                            // returns 18 on 118, Imposta becomes -18 and Imponibile (118 - 18) *
                            // -1 = -100, which then selects the "-" sign below.
                            itemc.CodiceConto = RaccordoCorrente.SottocontoClienti.Value;

                            decimal imposta = Varie.CalcoloImposta((decimal)itemc.Imponibile, itemc.CodiceIva, true);
                            itemc.Imposta = imposta * -1;
                            itemc.Imponibile = (itemc.Imponibile - imposta) * tipoconto;
                        }
                    }
                    string txt1 = string.Empty;
                    // control defaults to N and takes the NumeroFiscale when the row has one.
                    string control = "N";

                    if (string.IsNullOrEmpty(itemc.NumeroFiscale) == false)
                        control = itemc.NumeroFiscale;
                
                        // Every row of this pass starts with the record type S.
                        txt1 = "S";
                    
                    txt1 += item.DataDocumento.Year.ToString("0000");
                    // Receipts are identified by their fiscal number (30 columns) rather than the
                    // document number.
                    txt1 += FunzioniStringhe.PadRight(item.NumeroFiscale, 30);


                    txt1 += item.DataDocumento.ToString("yyyyMMdd");
                    // A negative receipt total selects the split-payment causal, otherwise the
                    // ordinary one.
                    if (item.TotaleDocumento < 0)
                        txt1 += DocumentoCorrente.TSDescrizioneCausale;
                    else
                        txt1 += DocumentoCorrente.Causale;
                    txt1 += (++ProgressivoPN).ToString("0000");

                    // For a positive receipt a row is "-" when its amount is negative or its kind
                    // is U; for a negative receipt only a negative row of a kind other than U gets
                    // "-".
                    if (item.TotaleDocumento >= 0)
                    {
                        if (itemc.Imponibile < 0 || itemc.TipoConto == "U")
                            txt1 += "-";
                        else
                            txt1 += "+";
                    }    
                    else
                    {
                        if (itemc.Imponibile < 0 && itemc.TipoConto != "U")
                            txt1 += "-";
                        else
                            txt1 += "+";
                    }

                    // The transit account for takings comes first and the row's own account
                    // second.
                    txt1 += ((long)RaccordoCorrente.SottocontoTransitorioCorrispettivi).ToString("0000000000");
                    txt1 += itemc.CodiceConto.ToString("0000000000");
                    Raccordihotelmovimenti rcivacalcolo = RaccordoCorrente.ListaMovimenti.First(x => x.Tipo == "V" && x.CodiceIva == itemc.CodiceIva);
                    txt1 += FunzioniStringhe.PadRight(rcivacalcolo.CodiceIvaSplitPayment,4);
                    txt1 += Math.Abs(FunzioniNumeriche.ToDecimal(itemc.Imponibile)).ToString("000000000.00").Replace(".", ",");
                    txt1 += Math.Abs(FunzioniNumeriche.ToDecimal(itemc.Imposta)).ToString("000000000.00").Replace(".", ",");                                               
                    // A fixed zero amount fills the third amount column before the control field.
                    txt1 += "000000000,00";
                    txt1 += control;
                    txt1 += Environment.NewLine;
                    sw1.Write(txt1);  
                }

                ProgressivoPN = 0;
                foreach (var itemc in item.ListaConti.Where(x => x.TipoConto == "I"))
                {                    
                    Raccordihotelmovimenti rccdv = RaccordoCorrente.ListaMovimenti.First(x => x.Tipo == "I" && x.CodiceSottoconto == itemc.CodiceConto);
                    string txt1 = string.Empty;

                    txt1 = "I";
                    txt1 += item.DataDocumento.Year.ToString("0000");
                    txt1 += FunzioniStringhe.PadRight(item.NumeroFiscale, 30);

                    
                        
                    txt1 += item.DataDocumento.ToString("yyyyMMdd");                    
                    txt1 += FunzioniStringhe.PadRight(rccdv.CodiceCentroCosto, 3);
                    txt1 += (++ProgressivoPN).ToString("0000");
               
                    // The sign here depends only on the row amount.
                    if (itemc.Imponibile < 0)
                        txt1 += "-";
                    else
                        txt1 += "+";
                    
                    // The account order is the reverse of the S rows: the row's account first,
                    // then the transit account.
                    txt1 += itemc.CodiceConto.ToString("0000000000");
                    txt1 += ((long)RaccordoCorrente.SottocontoTransitorioCorrispettivi).ToString("0000000000");
                    // The VAT code is blank and the first two amount columns are zero; the amount
                    // goes in the third.
                    txt1 += FunzioniStringhe.PadRight("",4);
                    txt1 += "000000000,00";
                    txt1 += "000000000,00";
                    txt1 += Math.Abs(FunzioniNumeriche.ToDecimal(itemc.Imponibile)).ToString("000000000.00").Replace(".", ",");
                    
                    txt1 += Environment.NewLine;
                    sw1.Write(txt1);
                }
            }
            sw1.Flush();
            sw1.Close();  
        }
        /// <summary>
        /// swEsci stays false while the import runs and turns true only after the completion
        /// handler finishes normally.
        /// </summary>
        public void ImportaContabilita()
        {            
            swEsci = false;
            var bw = new BackgroundWorker();
            bw.DoWork += InizioImportaContabilita;
            bw.RunWorkerCompleted += FineImportaContabilita;
            bw.RunWorkerAsync();
        }
        private void InizioImportaContabilita(object sender, DoWorkEventArgs e)
        {            
            Stopwatch stopWatch = new Stopwatch();
            stopWatch.Start();
            
            // The XML file always has the same name inside PercorsoFile.
            NomeFile = PercorsoFile + "\\esportacontabilita.xml";

            // The list read from the XML replaces ListaCassaEsporta before the overload taking the
            // stopwatch processes it.
            ListaCassaEsporta = provider.ImportContabilitaFileXml(nomefile);
            ImportaContabilita(stopWatch);

            
            stopWatch.Stop();
        }
        private void FineImportaContabilita(object sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrowing the worker's exception stops the handler before the messages, leaving
            // swEsci false.
            if (e.Error != null)
                throw e.Error;

            // The cash-balance check for the current year runs only for one specific licence code.
            if (InfoGlobali.LicenzaUso == "658")
            {

                bool cassa = provider.ECCassa(DateTime.Now.Year);
                // A false result from ECCassa is shown to the user as a negative cash balance and
                // also written to the operation log.
                if (cassa == false)
                {
                    MessageBox.Show("Attenzione cassa contanti con saldo negativo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    Varie.RegistraLogOperazione("Acq-Magazzino", "Cassa contanti con saldo negativo");
                }
            }    

            // This message is shown whether or not the cash check raised its warning.
            MessageBox.Show("Fine importazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            swEsci = true;
        }

    }
}
