/*
 * Computes the cash-basis and suspended-VAT taxable totals for one activity of a VAT settlement,
 * and under one licence code also builds a customer workbook and a supplier workbook with one row
 * per register number. IvaPerCassa reads the print year's register records and keeps those whose
 * section has swIvaPerCassa or swSospensioneImposta set. For each one it derives a sign from the
 * causal and the section type, sums the taxable amounts, writes the unsigned amount to the sheets,
 * and then adds the signed amount to the four current/previous totals on DatiLiquidazioneAttivita.
 * Records of type TD04 are split across their payments. Under the licence code, a second pass over
 * next year's register fills column I, and a closing pass computes balances and saves both files.
 * Last, a boxed section with VE37, VE39, VF19 and VF20 is sent through AggiornaRiga, with detail
 * lines only in the final settlement month.
 */
using System;
using System.IO;
using System.Collections.ObjectModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Runtime.CompilerServices;
using System.ComponentModel;
using System.Windows.Xps.Packaging;
using System.Windows.Xps;
using System.IO.Packaging;
using System.Linq;
using Microsoft.Win32.SafeHandles;
using System.Data.Common;
using GestioneAnagrafica.Model;
using System.Xml.Xsl;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using LibreriaContabilita;
using LiquidazioneIva.Model;
using Microsoft.EntityFrameworkCore;
using static LibreriaContabilita.MovimentiContabili;

namespace LiquidazioneIva.VVModel

{
    public partial class LiquidazioneIvaVVM :  INotifyPropertyChanged
    
    {
        /// <summary>
        /// Does nothing unless swIvaPerCassa is set. It needs ListaSezionaliIva, ListaCausali,
        /// ListaClifor, provider, StampaEsercizio and DatiLiquidazioneAttivita to be loaded. Every
        /// register record of type A or V must have its causal in ListaCausali, because First
        /// throws when none matches. Results go into DatiLiquidazioneAttivita and into the lines
        /// added through AggiornaRiga for itema.
        /// </summary>
        private void IvaPerCassa(Aziendeattivita itema, ObservableCollection<Primanota> listapn)
        {

            if (!swIvaPerCassa)
                return;
            // Appends a heading to the CalcoloStampa text, so the calculation trail shows where
            // this step begins.
            CalcoloStampa = CalcoloStampa + @"Calcolo iva per cassa" + Environment.NewLine;
            // All four totals go back to zero before accumulating, so a later call for another
            // activity or period does not add onto the previous result.
            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente = 0;
            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente = 0;
            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente = 0;
            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente = 0;

            // Loads the register records of the print year. The second pass further down repeats
            // the query for StampaEsercizio + 1 to pick up amounts that cross the year boundary.
            ObservableCollection<Primanota> listaRegistroIva = MovimentiContabili.GetListaRegiva(StampaEsercizio, 0, "RI");

            // Both workbooks sit in the StampeExport folder of the shared network folder and are
            // named after the company and the four-digit year, so year 2023 gives a name ending in
            // -2023-Clienti.XLS.
            string percorsoClienti = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + AziendaCorrente.RagionprineVane + @"-" + StampaEsercizio.ToString("0000") + @"-Clienti.XLS";
            string percorsoFornitori = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + AziendaCorrente.RagionprineVane + @"-" + StampaEsercizio.ToString("0000") + @"-fornitori.XLS";
            // The workbooks stay null unless the licence test below passes. Every later
            // spreadsheet access sits behind the same LicenzaUso comparison, so a null workbook is
            // never reached.
            FunzioniExcel excelClienti = null;
            FunzioniExcel excelFornitori = null;

            if (InfoGlobali.LicenzaUso == "9999")
            {
                // Existing files are deleted first so each run starts from empty sheets.
                // LeggiCella then returns only values written during this run, and that is what
                // the read-add-write accumulations below rely on.
                if (File.Exists(percorsoClienti))
                    File.Delete(percorsoClienti);

                if (File.Exists(percorsoFornitori))
                    File.Delete(percorsoFornitori);

                // Both workbooks are opened before the pass because rows in either sheet are
                // written in whatever order the records arrive, not in row order.
                excelClienti = new FunzioniExcel(percorsoClienti, true);
                excelFornitori = new FunzioniExcel(percorsoFornitori, true);
            }

            // riga is shared by every branch and holds the current sheet row. In sales case 101 it
            // still holds the invoice number set just before the switch. The two maxima record the
            // highest invoice row written to each sheet and set the bounds of the closing balance
            // loop.
            int riga = 0;
            int ultimaRigaExcelClienti = 0;
            int ultimaRigaExcelFornitori = 0;

            // Only records of register A or V are processed. Records of any other register in the
            // list are ignored.
            foreach (Primanota pn in listaRegistroIva)
            {
                if (pn.RegistroIva == "A" || pn.RegistroIva == "V")
                {
                    // A record whose section is not found gets a null sezionale and is skipped by
                    // the test below. A causal that is not found makes First throw instead.
                    Sezionaliiva sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == pn.RegistroIva && x.Sezionale == pn.SezionaleIVA);
                    Causalicontabili causale = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);
                    int aggiornamento = 0;


                    // Sign from the causal: '-' gives -1, '+' gives 1, and any other value leaves
                    // 0.
                    if (causale.AggiornamentoIva == "-")
                        aggiornamento = -1;
                    if (causale.AggiornamentoIva == "+")
                        aggiornamento = 1;

                    // Only sections with swSospensioneImposta or swIvaPerCassa take part. Both the
                    // spreadsheet writes and the totals further down apply only to these records.
                    if (sezionale != null && (sezionale.swSospensioneImposta == true || sezionale.swIvaPerCassa == true))
                    {
                        // When the causal gives no sign, the section type decides it: IP with TD04
                        // gives +1, FT with TD04 gives -1, and FT with any other type gives +1.
                        // Order matters: an FT TD04 record is already -1 when the third test runs,
                        // so that test, which needs 0, does not override it. An IP record of
                        // another type keeps 0 and is left out of the sheets.
                        if (sezionale.IvaCassaTipoSezionale == "IP" && aggiornamento == 0 && causale.TipoDocumento == "TD04")
                            aggiornamento = 1;

                        if (sezionale.IvaCassaTipoSezionale == "FT" && aggiornamento == 0 && causale.TipoDocumento == "TD04")
                            aggiornamento = -1;

                        if (sezionale.IvaCassaTipoSezionale == "FT" && aggiornamento == 0)
                            aggiornamento = 1;

                        decimal? ivaPerCassa = null;
                        foreach (Primanotaiva iva in pn.ListaIva)
                        {
                            if (!iva.Imposta.IsNullOrZero())
                                ivaPerCassa = ivaPerCassa.AggiungiValore(iva.Imponibile);
                        }


                        // Customer sheet, for sales records dated in the print year that have a
                        // sign and an amount. The unsigned amount is written here because the sign
                        // is applied only further down. DataDocumento must have a value, since
                        // .Value throws otherwise.
                        if (pn.RegistroIva == "V" && pn.DataDocumento.Value.Year == StampaEsercizio && aggiornamento != 0 && !ivaPerCassa.IsNullOrZero() && InfoGlobali.LicenzaUso == "9999")
                        {
                            // ricerco l'ultimo numero del registro che sarà la prossima riga da compilare qualora sia un protocollo definitivo, diversamente tengo il protocollo provvisorio
                            riga = Convert.ToInt32(pn.NumeroDocumento);
                            // Only invoice rows raise this maximum. A payment row written above it
                            // is kept in the file but is not revisited by the closing loop.
                            if (riga > ultimaRigaExcelClienti)
                                ultimaRigaExcelClienti = riga;

                            Primanota primanota = new Primanota();
                            ObservableCollection<Incassi> listaIncassi = new ObservableCollection<Incassi>();
                            int idContoCliente = 0;
                            // The section number picks what is written. Section 2 writes the
                            // invoice row, or for TD04 spreads collections into column F. Sections
                            // 102 and 3 spread collections into F for any document type. Section
                            // 101 adds the whole amount to column E of the invoice row. Section
                            // 103 and any other section write nothing. The invoice number doubles
                            // as the row, so number 57 fills row 57, and Convert.ToInt32 throws if
                            // the number is not an integer.
                            switch (sezionale.Sezionale)
                            {
                                case 2:
                                    if (causale.TipoDocumento != "TD04")
                                    {
                                        // Columns A to D hold the date, number, total and summed
                                        // taxable amount. K and L hold the counterparty code and
                                        // name. M holds the record Id, which the closing loop
                                        // reads back to look up the document date.
                                        excelClienti.ScriviCella("A" + riga.ToString(), pn.DataDocumento.Value.ToShortDateString());
                                        excelClienti.FormatoNumeroricoCella("A" + riga.ToString(), "MM/dd/yyyy");
                                        excelClienti.AllineamentoCella("A" + riga.ToString(), "G");

                                        excelClienti.ScriviCella("B" + riga.ToString(), pn.NumeroDocumento);
                                        excelClienti.FormatoNumeroricoCella("B" + riga.ToString(), "General");
                                        excelClienti.AllineamentoCella("B" + riga.ToString(), "L");

                                        // Numbers are written as text formatted in the current
                                        // culture and are later read back with Convert.ToDecimal
                                        // in the same culture, so the round trip depends on the
                                        // culture not changing between the two.
                                        excelClienti.ScriviCella("C" + riga.ToString(), pn.TotaleRegistrazione.ToString());
                                        excelClienti.FormatoNumeroricoCella("C" + riga.ToString(), "0.##");
                                        excelClienti.AllineamentoCella("C" + riga.ToString(), "R");

                                        excelClienti.ScriviCella("D" + riga.ToString(), ivaPerCassa.ToString());
                                        excelClienti.FormatoNumeroricoCella("D" + riga.ToString(), "0.##");
                                        excelClienti.AllineamentoCella("D" + riga.ToString(), "R");

                                        // The counterparty must be in ListaClifor; First throws
                                        // when Contropartita matches no entry.
                                        ClientiFornitori cf = ListaClifor.First(x => x.Id == pn.Contropartita);
                                        excelClienti.ScriviCella("K" + riga.ToString(), cf.Codice.ToString());
                                        excelClienti.ScriviCella("L" + riga.ToString(), cf.RagionprineVane);

                                        excelClienti.ScriviCella("M" + riga.ToString(), pn.Id.ToString());
                                    }
                                    else
                                    {



                                        // The full record is reloaded to reach its accounts. The
                                        // first account of type C gives the customer whose
                                        // collections are read, and First throws if the record has
                                        // none.
                                        primanota = MovimentiContabili.GetPN(pn.Id);
                                        idContoCliente = primanota.ListaConti.First(x => x.TipoConto == "C").Id;

                                        listaIncassi = provider.LeggiIncassi(idContoCliente);
                                        foreach (Incassi incasso in listaIncassi)
                                        {
                                            // Only collections dated in the print year are spread
                                            // into the sheet; collections of other years are
                                            // ignored here.
                                            if (incasso.DataDocumento.Year == StampaEsercizio)
                                            {
                                                // The collection's share of the record total is
                                                // taken as a percentage rounded to two decimals and
                                                // then applied to the taxable amount. Example: total
                                                // 1220 and collection 610 give 50.00, so 1000 yields
                                                // 500.00. Total 300 and collection 100 give 33.33,
                                                // so 1000 yields 333.30. A zero total throws on the
                                                // division.
                                                decimal percentuale = incasso.Importo * 100;
                                                decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                                // A collection equal to the whole record total is
                                                // fixed at exactly 100 percent.
                                                if (pn.TotaleRegistrazione == incasso.Importo)
                                                    percentualecalcolata = 100;

                                                // ivaPerCassa cannot be null here, because the
                                                // enclosing test excludes null and zero amounts.
                                                decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);

                                                // The target row is the collection's own document
                                                // number, not the invoice's. Several portions that
                                                // land on the same row add up through the
                                                // read-add-write of column F.
                                                riga = Convert.ToInt32(incasso.NumeroDocumento);
                                                // An empty cell reads as null and counts as 0;
                                                // otherwise the stored text is parsed and the new
                                                // portion added.
                                                object tmp = excelClienti.LeggiCella("F" + riga.ToString());

                                                decimal importo = 0m;

                                                importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;

                                                importo += FunzioniNumeriche.ToDecimal(ivacalcolataporzione);

                                                excelClienti.ScriviCella("F" + riga.ToString(), importo.ToString());
                                                excelClienti.FormatoNumeroricoCella("F" + riga.ToString(), "0.##");
                                                excelClienti.AllineamentoCella("F" + riga.ToString(), "R");
                                            }
                                        }

                                    }
                                    break;
                                // Section 103 adds nothing to the customer sheet.
                                case 103:
                                    break;
                                // Same spreading into column F as the TD04 branch of case 2, but
                                // for every document type in these sections. It also needs an
                                // account of type C on the record.
                                case 102:
                                case 3:
                                    primanota = MovimentiContabili.GetPN(pn.Id);
                                    idContoCliente = primanota.ListaConti.First(x => x.TipoConto == "C").Id;

                                    listaIncassi = provider.LeggiIncassi(idContoCliente);
                                    foreach (Incassi incasso in listaIncassi)
                                    {
                                        if (incasso.DataDocumento.Year == StampaEsercizio)
                                        {
                                            decimal percentuale = incasso.Importo * 100;
                                            decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                            if (pn.TotaleRegistrazione == incasso.Importo)
                                                percentualecalcolata = 100;

                                            decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);

                                            riga = Convert.ToInt32(incasso.NumeroDocumento);
                                            object tmp = excelClienti.LeggiCella("F" + riga.ToString());

                                            decimal importo = 0m;

                                            importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;

                                            importo += FunzioniNumeriche.ToDecimal(ivacalcolataporzione);

                                            excelClienti.ScriviCella("F" + riga.ToString(), importo.ToString());
                                            excelClienti.FormatoNumeroricoCella("F" + riga.ToString(), "0.##");
                                            excelClienti.AllineamentoCella("F" + riga.ToString(), "R");
                                        }
                                    }
                                    break;
                                case 101:
                                    // Adds the whole unsigned amount to column E of the invoice
                                    // row set above. Amounts from several records that share that
                                    // row accumulate.
                                    object valore = excelClienti.LeggiCella("E" + riga.ToString());

                                    decimal importo1 = (valore != null) ? Convert.ToDecimal(valore.ToString()) : 0m;
                                    importo1 += ivaPerCassa.ToDecimal();

                                    excelClienti.ScriviCella("E" + riga.ToString(), importo1.ToString());
                                    excelClienti.FormatoNumeroricoCella("E" + riga.ToString(), "0.##");
                                    excelClienti.AllineamentoCella("E" + riga.ToString(), "R");
                                    break;
                                default:
                                    break;
                            }
                        }

                        // Supplier sheet, with the same gates as the customer side but for
                        // purchases. The VAT protocol number is the row instead of the document
                        // number, so ProtocolloIva must have a value.
                        if (pn.RegistroIva == "A" && pn.DataDocumento.Value.Year == StampaEsercizio && aggiornamento != 0 && !ivaPerCassa.IsNullOrZero() && InfoGlobali.LicenzaUso == "9999")
                        {
                            // ricerco l'ultimo numero del registro che sarà la prossima riga da compilare qualora sia un protocollo definitivo, diversamente tengo il protocollo provvisorio
                            riga = pn.ProtocolloIva.Value;
                            // Keeps the highest protocol written; it sets the bound of the
                            // supplier pass in the closing loop.
                            if (riga > ultimaRigaExcelFornitori)
                                ultimaRigaExcelFornitori = riga;

                            Primanota primanota = new Primanota();
                            ObservableCollection<Incassi> listaPagamenti = new ObservableCollection<Incassi>();
                            int idContoFornitori = 0;
                            // Purchases use a different layout from sales. Case 2 matches the
                            // customer side, cases 102 and 3 write nothing, and case 101 looks up
                            // the document's payments to find the row.
                            switch (sezionale.Sezionale)
                            {
                                case 2:
                                    if (causale.TipoDocumento != "TD04")
                                    {
                                        excelFornitori.ScriviCella("A" + riga.ToString(), pn.DataDocumento.Value.ToShortDateString());
                                        excelFornitori.FormatoNumeroricoCella("A" + riga.ToString(), "MM/dd/yyyy");
                                        excelFornitori.AllineamentoCella("A" + riga.ToString(), "G");

                                        excelFornitori.ScriviCella("B" + riga.ToString(), pn.NumeroDocumento);
                                        excelFornitori.FormatoNumeroricoCella("B" + riga.ToString(), "General");
                                        excelFornitori.AllineamentoCella("B" + riga.ToString(), "L");

                                        excelFornitori.ScriviCella("C" + riga.ToString(), pn.TotaleRegistrazione.ToString());
                                        excelFornitori.FormatoNumeroricoCella("C" + riga.ToString(), "0.##");
                                        excelFornitori.AllineamentoCella("C" + riga.ToString(), "R");

                                        excelFornitori.ScriviCella("D" + riga.ToString(), ivaPerCassa.ToString());
                                        excelFornitori.FormatoNumeroricoCella("D" + riga.ToString(), "0.##");
                                        excelFornitori.AllineamentoCella("D" + riga.ToString(), "R");

                                        ClientiFornitori cf = ListaClifor.First(x => x.Id == pn.Contropartita);
                                        excelFornitori.ScriviCella("K" + riga.ToString(), cf.Codice.ToString());
                                        excelFornitori.ScriviCella("L" + riga.ToString(), cf.RagionprineVane);

                                        // questo riferimento è utilizzato dalla ricerca della data documento, per cui è necessario abbia un valore univoco
                                        excelFornitori.ScriviCella("M" + riga.ToString(), pn.Id.ToString());
                                    }
                                    else
                                    {
                                        // Payments come from the first account of type F, and
                                        // First throws if there is none. Each payment's Protocollo
                                        // must have a value, and it gives the row whose column F
                                        // receives the portion.
                                        primanota = MovimentiContabili.GetPN(pn.Id);
                                        idContoFornitori = primanota.ListaConti.First(x => x.TipoConto == "F").Id;

                                        listaPagamenti = provider.LeggiIncassi(idContoFornitori);
                                        foreach (Incassi pagamento in listaPagamenti)
                                        {
                                            if (pagamento.DataDocumento.Year == StampaEsercizio)
                                            {
                                                decimal percentuale = pagamento.Importo * 100;
                                                decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                                if (pn.TotaleRegistrazione == pagamento.Importo)
                                                    percentualecalcolata = 100;


                                                decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);

                                                riga = pagamento.Protocollo.Value;
                                                object tmp = excelFornitori.LeggiCella("F" + riga.ToString());

                                                decimal importo = 0m;

                                                importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;

                                                importo += FunzioniNumeriche.ToDecimal(ivacalcolataporzione);

                                                excelFornitori.ScriviCella("F" + riga.ToString(), importo.ToString());
                                                excelFornitori.FormatoNumeroricoCella("F" + riga.ToString(), "0.##");
                                                excelFornitori.AllineamentoCella("F" + riga.ToString(), "R");
                                            }
                                        }
                                    }
                                    break;
                                case 103:
                                    break;
                                case 102:
                                case 3:
                                    break;
                                case 101:
                                    // Payments are matched by document date, number and
                                    // counterparty. When any exist, the first one's protocol is
                                    // the row whose column E gets the whole unsigned amount; when
                                    // none exist, nothing is written.
                                    ObservableCollection<Incassi> listaPagamentiCF = provider.LeggiPagamenti(pn.DataDocumento.Value, pn.NumeroDocumento, pn.Contropartita.Value);
                                    if (listaPagamentiCF != null && listaPagamentiCF.Count() != 0)
                                    {
                                        riga = listaPagamentiCF.First().Protocollo.Value;
                                        object tmp = excelFornitori.LeggiCella("E" + riga.ToString());

                                        decimal importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;
                                        importo += ivaPerCassa.ToDecimal();

                                        excelFornitori.ScriviCella("E" + riga.ToString(), importo.ToString());
                                        excelFornitori.FormatoNumeroricoCella("E" + riga.ToString(), "0.##");
                                        excelFornitori.AllineamentoCella("E" + riga.ToString(), "R");
                                    }

                                    break;
                                default:
                                    break;
                            }
                        }

                        // From here on the amount carries the sign, so the spreadsheet writes
                        // above used the unsigned value and the totals below use the signed one.
                        // Example: FT section, TD04 and no causal sign give -1, so 1000 becomes
                        // -1000. A null amount stays null, and a sign of 0 makes it 0.
                        ivaPerCassa = ivaPerCassa * Convert.ToDecimal(aggiornamento);
                        // iva per cassa sull'iva passiva, fornitore
                        if ((pn.RegistroIva == "A" && causale.TipoDocumento == "TD04") && !ivaPerCassa.IsNullOrZero())
                        {
                            // Purchases of type TD04 are spread by payment: each payment on the
                            // supplier account takes its percentage share of the signed amount,
                            // with no year filter before the branch below. A record with no
                            // accounts is skipped, but a non-empty list without an F account
                            // throws at First.
                            Primanota primanota = MovimentiContabili.GetPN(pn.Id);
                            if (primanota.ListaConti != null && primanota.ListaConti.Count() != 0)
                            {
                                int idContoFornitore = primanota.ListaConti.First(x => x.TipoConto == "F").Id;
                                ObservableCollection<Incassi> listaIncassiIvaPerCassa = provider.LeggiIncassi(idContoFornitore);

                                foreach (Incassi incasso in listaIncassiIvaPerCassa)
                                {
                                    decimal percentuale = incasso.Importo * 100;
                                    decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                    if (pn.TotaleRegistrazione == incasso.Importo)
                                        percentualecalcolata = 100;

                                    decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);
                                    // Payments dated in the print year feed the current total,
                                    // where FT adds the share and IP subtracts it. Example: signed
                                    // -1000, a payment of 50% in the print year, FT section: -500
                                    // is added. Payments of the previous year feed the previous
                                    // total, where IP adds the share and FT adds it negated.
                                    // Payments of any other year are dropped.
                                    if (incasso.DataDocumento.Year == StampaEsercizio)
                                    {
                                        if (sezionale.IvaCassaTipoSezionale == "FT")
                                            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.AggiungiValore(ivacalcolataporzione);
                                        else if (sezionale.IvaCassaTipoSezionale == "IP")
                                            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.SottraiValore(ivacalcolataporzione);
                                    }
                                    else
                                    {
                                        //ci sarà un errore, un pagamento dell'anno in corso riferito a una fatture dell'anno precedente non risulta più avanti
                                        if (incasso.DataDocumento.Year == StampaEsercizio - 1 && sezionale.IvaCassaTipoSezionale == "IP")
                                            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente.AggiungiValore(ivacalcolataporzione);

                                        if (incasso.DataDocumento.Year == StampaEsercizio - 1 && sezionale.IvaCassaTipoSezionale == "FT")
                                            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente.AggiungiValore(ivacalcolataporzione * (-1));
                                    }
                                }
                            }
                        }
                        else if (pn.RegistroIva == "A")
                        {
                            // Purchases of other types count in full, by document year. The print
                            // year goes to the current total, with FT adding and IP subtracting.
                            // The previous year counts only for IP sections and is added. Other
                            // years are dropped.
                            if (pn.DataDocumento.Value.Year == StampaEsercizio)
                            {
                                if (sezionale.IvaCassaTipoSezionale == "FT")
                                    DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.AggiungiValore(ivaPerCassa);
                                else if (sezionale.IvaCassaTipoSezionale == "IP")
                                    DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.SottraiValore(ivaPerCassa);
                            }
                            else
                            {
                                if (pn.DataDocumento.Value.Year == StampaEsercizio - 1 && sezionale.IvaCassaTipoSezionale == "IP")
                                    DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente = DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente.AggiungiValore(ivaPerCassa);
                            }
                        }

                        // iva per cassa sull'iva attiva, cliente
                        if ((pn.RegistroIva == "V" && causale.TipoDocumento == "TD04") && !ivaPerCassa.IsNullOrZero())
                        {
                            // Sales of type TD04 mirror the purchase branch above. They use the
                            // customer account of type C and the Vendite totals, with the same
                            // sign rules by section type and payment year.
                            Primanota primanota = MovimentiContabili.GetPN(pn.Id);
                            if (primanota.ListaConti != null && primanota.ListaConti.Count() != 0)
                            {
                                int idContoCliente = primanota.ListaConti.First(x => x.TipoConto == "C").Id;
                                ObservableCollection<Incassi> listaIncassiIvaPerCassa = provider.LeggiIncassi(idContoCliente);

                                foreach (Incassi incasso in listaIncassiIvaPerCassa)
                                {
                                    decimal percentuale = incasso.Importo * 100;
                                    decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                    if (pn.TotaleRegistrazione == incasso.Importo)
                                        percentualecalcolata = 100;

                                    decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);
                                    if (incasso.DataDocumento.Year == StampaEsercizio)
                                    {
                                        if (sezionale.IvaCassaTipoSezionale == "FT")
                                            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.AggiungiValore(ivacalcolataporzione);
                                        else if (sezionale.IvaCassaTipoSezionale == "IP")
                                            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.SottraiValore(ivacalcolataporzione);
                                    }
                                    else
                                    {
                                        //ci sarà un errore, un pagamento dell'anno in corso riferito a una fatture dell'anno precedente non risulta più avanti
                                        if (incasso.DataDocumento.Year == StampaEsercizio - 1 && sezionale.IvaCassaTipoSezionale == "IP")
                                            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente.AggiungiValore(ivacalcolataporzione);

                                        if (incasso.DataDocumento.Year == StampaEsercizio - 1 && sezionale.IvaCassaTipoSezionale == "FT")
                                            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente.AggiungiValore(ivacalcolataporzione * (-1));
                                    }
                                }
                            }
                        }
                        else if (pn.RegistroIva == "V")
                        {
                            // Sales of other types follow the same document-year rules as
                            // purchases and feed the Vendite totals.
                            if (pn.DataDocumento.Value.Year == StampaEsercizio)
                            {
                                if (sezionale.IvaCassaTipoSezionale == "FT")
                                    DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.AggiungiValore(ivaPerCassa);
                                else if (sezionale.IvaCassaTipoSezionale == "IP")
                                    DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.SottraiValore(ivaPerCassa);
                            }
                            else
                            {
                                if (pn.DataDocumento.Value.Year == StampaEsercizio - 1 && sezionale.IvaCassaTipoSezionale == "IP")
                                    DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente = DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente.AggiungiValore(ivaPerCassa);
                            }
                        }

                    }
                }
            }

            if (InfoGlobali.LicenzaUso == "9999")
            {
                // Reuses listaRegistroIva for StampaEsercizio + 1. V and A records go through the
                // same section filter and sign derivation as the main pass. These amounts reach
                // only the sheets, never the four totals.
                listaRegistroIva = MovimentiContabili.GetListaRegiva(StampaEsercizio + 1, 0, "RI");
                foreach (Primanota pn in listaRegistroIva)
                {
                    if (pn.RegistroIva == "V")
                    {
                        Sezionaliiva sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == pn.RegistroIva && x.Sezionale == pn.SezionaleIVA);
                        Causalicontabili causale = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);
                        int aggiornamento = 0;


                        if (causale.AggiornamentoIva == "-")
                            aggiornamento = -1;
                        if (causale.AggiornamentoIva == "+")
                            aggiornamento = 1;

                        if (sezionale != null && (sezionale.swSospensioneImposta == true || sezionale.swIvaPerCassa == true))
                        {
                            if (sezionale.IvaCassaTipoSezionale == "IP" && aggiornamento == 0 && causale.TipoDocumento == "TD04")
                                aggiornamento = 1;

                            if (sezionale.IvaCassaTipoSezionale == "FT" && aggiornamento == 0 && causale.TipoDocumento == "TD04")
                                aggiornamento = -1;

                            if (sezionale.IvaCassaTipoSezionale == "FT" && aggiornamento == 0)
                                aggiornamento = 1;

                            decimal? ivaPerCassa = null;
                            foreach (Primanotaiva iva in pn.ListaIva)
                            {
                                if (!iva.Imposta.IsNullOrZero())
                                    ivaPerCassa = ivaPerCassa.AggiungiValore(iva.Imponibile);
                            }


                            // Unlike the main pass, there is no document-year test at this level;
                            // each branch applies its own date test.
                            if (aggiornamento != 0 && !ivaPerCassa.IsNullOrZero())
                            {
                                if (causale.TipoDocumento == "TD04")
                                {
                                    Primanota primanota = MovimentiContabili.GetPN(pn.Id);
                                    if (primanota.ListaConti != null && primanota.ListaConti.FirstOrDefault(x => x.TipoConto == "C") != null)
                                    {
                                        int idContoCliente = primanota.ListaConti.First(x => x.TipoConto == "C").Id;
                                        ObservableCollection<Incassi> listaIncassi = provider.LeggiIncassi(idContoCliente);
                                        foreach (Incassi incasso in listaIncassi)
                                        {
                                            if (incasso.DataDocumento.Year == StampaEsercizio)
                                            {
                                                decimal percentuale = incasso.Importo * 100;
                                                decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                                if (pn.TotaleRegistrazione == incasso.Importo)
                                                    percentualecalcolata = 100;

                                                decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);

                                                riga = Convert.ToInt32(incasso.NumeroDocumento);
                                                object tmp = excelClienti.LeggiCella("I" + riga.ToString());

                                                decimal importo = 0m;

                                                importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;
                                                importo += FunzioniNumeriche.ToDecimal(ivacalcolataporzione);

                                                excelClienti.ScriviCella("I" + riga.ToString(), importo.ToString());
                                                excelClienti.FormatoNumeroricoCella("I" + riga.ToString(), "0.##");
                                                excelClienti.AllineamentoCella("I" + riga.ToString(), "R");
                                            }
                                        }

                                    }
                                }
                                else
                                {
                                    // Other sales count only when dated in the print year while
                                    // sitting in next year's register. The invoice row raises the
                                    // customer maximum, and only section 101 writes, adding the
                                    // whole unsigned amount to column I.
                                    if (pn.DataDocumento.Value.Year == StampaEsercizio)
                                    {
                                        // ricerco l'ultimo numero del registro che sarà la prossima riga da compilare qualora sia un protocollo definitivo, diversamente tengo il protocollo provvisorio
                                        riga = Convert.ToInt32(pn.NumeroDocumento);
                                        if (riga > ultimaRigaExcelClienti)
                                            ultimaRigaExcelClienti = riga;

                                        switch (sezionale.Sezionale)
                                        {
                                            case 2:
                                                break;
                                            case 103:
                                                break;
                                            case 102:
                                            case 3:
                                                break;
                                            case 101:
                                                object valore = excelClienti.LeggiCella("I" + riga.ToString());

                                                decimal importo = (valore != null) ? Convert.ToDecimal(valore.ToString()) : 0m;

                                                importo += ivaPerCassa.ToDecimal();

                                                excelClienti.ScriviCella("I" + riga.ToString(), importo.ToString());
                                                excelClienti.FormatoNumeroricoCella("I" + riga.ToString(), "0.##");
                                                excelClienti.AllineamentoCella("I" + riga.ToString(), "R");
                                                break;
                                            default:
                                                break;
                                        }
                                    }
                                }
                            }
                        }
                    }

                    if (pn.RegistroIva == "A")
                    {
                        Sezionaliiva sezionale = ListaSezionaliIva.FirstOrDefault(x => x.RegistroIVA == pn.RegistroIva && x.Sezionale == pn.SezionaleIVA);
                        Causalicontabili causale = ListaCausali.First(x => x.Id == pn.IdCausaleContabile);
                        int aggiornamento = 0;


                        if (causale.AggiornamentoIva == "-")
                            aggiornamento = -1;
                        if (causale.AggiornamentoIva == "+")
                            aggiornamento = 1;

                        if (sezionale != null && (sezionale.swSospensioneImposta == true || sezionale.swIvaPerCassa == true))
                        {
                            if (sezionale.IvaCassaTipoSezionale == "IP" && aggiornamento == 0 && causale.TipoDocumento == "TD04")
                                aggiornamento = 1;

                            if (sezionale.IvaCassaTipoSezionale == "FT" && aggiornamento == 0 && causale.TipoDocumento == "TD04")
                                aggiornamento = -1;

                            if (sezionale.IvaCassaTipoSezionale == "FT" && aggiornamento == 0)
                                aggiornamento = 1;

                            decimal? ivaPerCassa = null;
                            foreach (Primanotaiva iva in pn.ListaIva)
                            {
                                if (!iva.Imposta.IsNullOrZero())
                                    ivaPerCassa = ivaPerCassa.AggiungiValore(iva.Imponibile);
                            }


                            if (aggiornamento != 0 && !ivaPerCassa.IsNullOrZero())
                            {
                                // Purchases of type TD04 work as on the sales side. There is no
                                // null check on ListaConti here, so an account of type F must
                                // exist or First throws. The row comes from each payment's
                                // Protocollo.
                                if (causale.TipoDocumento == "TD04")
                                {
                                    Primanota primanota = MovimentiContabili.GetPN(pn.Id);
                                    int idContoFornitore = primanota.ListaConti.First(x => x.TipoConto == "F").Id;
                                    ObservableCollection<Incassi> listaIncassi = provider.LeggiIncassi(idContoFornitore);
                                    foreach (Incassi incasso in listaIncassi)
                                    {
                                        if (incasso.DataDocumento.Year == StampaEsercizio)
                                        {
                                            decimal percentuale = incasso.Importo * 100;
                                            decimal percentualecalcolata = (percentuale / pn.TotaleRegistrazione.Value).Arrotonda(2);
                                            if (pn.TotaleRegistrazione == incasso.Importo)
                                                percentualecalcolata = 100;

                                            decimal ivacalcolataporzione = (ivaPerCassa.Value * percentualecalcolata / 100).Arrotonda(2);

                                            riga = incasso.Protocollo.Value;
                                            object tmp = excelFornitori.LeggiCella("I" + riga.ToString());

                                            decimal importo = 0m;

                                            importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;

                                            importo += FunzioniNumeriche.ToDecimal(ivacalcolataporzione);

                                            excelFornitori.ScriviCella("I" + riga.ToString(), importo.ToString());
                                            excelFornitori.FormatoNumeroricoCella("I" + riga.ToString(), "0.##");
                                            excelFornitori.AllineamentoCella("I" + riga.ToString(), "R");

                                        }
                                    }

                                }
                                else
                                {
                                    // Other purchases dated in the print year raise the supplier
                                    // maximum. In section 101 the first payment found for the
                                    // document decides the row, and only a payment whose Esercizio
                                    // is the print year adds the amount to column I. An empty
                                    // payment list throws at First.
                                    if (pn.DataDocumento.Value.Year == StampaEsercizio)
                                    {
                                        // ricerco l'ultimo numero del registro che sarà la prossima riga da compilare qualora sia un protocollo definitivo, diversamente tengo il protocollo provvisorio
                                        riga = pn.ProtocolloIva.Value;
                                        if (riga > ultimaRigaExcelFornitori)
                                            ultimaRigaExcelFornitori = riga;

                                        switch (sezionale.Sezionale)
                                        {
                                            case 2:
                                                break;
                                            case 103:
                                                break;
                                            case 102:
                                            case 3:
                                                break;
                                            case 101:
                                                ObservableCollection<Incassi> listaPagamentiCF = provider.LeggiPagamenti(pn.DataDocumento.Value, pn.NumeroDocumento, pn.Contropartita.Value);
                                                if (listaPagamentiCF.First().Esercizio == StampaEsercizio)
                                                {
                                                    riga = listaPagamentiCF.First().Protocollo.Value;
                                                    object tmp = excelFornitori.LeggiCella("I" + riga.ToString());

                                                    decimal importo = (tmp != null) ? Convert.ToDecimal(tmp.ToString()) : 0m;

                                                    importo += ivaPerCassa.ToDecimal();

                                                    excelFornitori.ScriviCella("I" + riga.ToString(), importo.ToString());
                                                    excelFornitori.FormatoNumeroricoCella("I" + riga.ToString(), "0.##");
                                                    excelFornitori.AllineamentoCella("I" + riga.ToString(), "R");

                                                }

                                                break;
                                            default:
                                                break;
                                        }
                                    }
                                }
                            }
                        }
                    }
                }

                // Both running totals are shared by the two sheets. importoPrecedenteFornitore
                // keeps bridator customer total when the supplier loop starts, so the supplier total
                // row J includes the customer amounts.
                decimal importoCorrenteFornitore = 0;
                decimal importoPrecedenteFornitore = 0;

                // Closing pass over customer rows 1 up to the highest invoice row. Each row reads
                // D (taxable amount), E, F (spread portions) and I (next-year amounts), with empty
                // cells counted as 0. It writes G, H and J, and puts the totals one row below the
                // last.
                for (int i = 1; i <= ultimaRigaExcelClienti; i++)
                {
                    decimal importoTmp = 0;
                    decimal importo = 0;
                    decimal saldo = 0;
                    decimal incassa = 0;
                    decimal saldoincasso = 0;
                    decimal saldoprecedente = 0;
                    decimal incassacompleta = 0;

                    object tmp = excelClienti.LeggiCella("D" + i.ToString());
                    if (tmp != null)
                        importoTmp = Convert.ToDecimal(tmp.ToString());

                    tmp = excelClienti.LeggiCella("E" + i.ToString());
                    if (tmp != null)
                        importo = Convert.ToDecimal(tmp.ToString());

                    tmp = excelClienti.LeggiCella("F" + i.ToString());
                    if (tmp != null)
                        incassa = Convert.ToDecimal(tmp.ToString());

                    tmp = excelClienti.LeggiCella("I" + i.ToString());
                    if (tmp != null)
                        incassacompleta = Convert.ToDecimal(tmp.ToString());

                    // Net effect of the three overrides below. With E and F both 0, G is 0. With E
                    // set and F 0, G is E. With E at 0 and F set, G is D minus F, because the
                    // second test replaces the first. With both set, G is E plus F. Example: D
                    // 1000, E 0, F 300 gives G 700.
                    saldo = importo - incassa;

                    // se l'incasso è totalmente pagato allora saldo azzerato
                    if (incassa != 0 && (importo == incassa || importo == 0))
                        saldo = 0;

                    // caso fringe
                    if (importo == 0 && incassa != 0)
                        saldo = importoTmp - incassa;

                    // caso quando teoricamente è stata liquidata ed esigibile (esigibile perchè il sezionale omaggi è omettere la stampa dei corrispettivi)
                    if (importo != 0 && incassa != 0)
                        saldo = importo + incassa;

                    excelClienti.ScriviCella("G" + i.ToString(), saldo.ToString());
                    excelClienti.FormatoNumeroricoCella("G" + i.ToString(), "0.##");
                    excelClienti.AllineamentoCella("G" + i.ToString(), "R");

                    // H starts as D minus G. It becomes 0 when E equals a non-zero F, and equals G
                    // when E is 0 and F is set. Examples: D 1000, E 0, F 300 gives H 700; D 1000
                    // with E and F empty gives G 0 and H 1000.
                    saldoincasso = importoTmp - saldo;
                    if (incassa != 0 && (importo == incassa || importo == 0))
                        saldoincasso = 0;
                    if (importo == 0 && incassa != 0)
                        saldoincasso = saldo;

                    // Only the customer loop adds H into importoCorrenteFornitore; the supplier
                    // loop leaves it unchanged.
                    importoCorrenteFornitore += saldoincasso;

                    excelClienti.ScriviCella("H" + i.ToString(), saldoincasso.ToString());
                    excelClienti.FormatoNumeroricoCella("H" + i.ToString(), "0.##");
                    excelClienti.AllineamentoCella("H" + i.ToString(), "R");

                    // J is H minus I, the part of H not covered by next-year amounts. Example: H
                    // 700 and I 200 give J 500.
                    saldoprecedente = saldoincasso - incassacompleta;

                    excelClienti.ScriviCella("J" + i.ToString(), saldoprecedente.ToString());
                    excelClienti.FormatoNumeroricoCella("J" + i.ToString(), "0.##");
                    excelClienti.AllineamentoCella("J" + i.ToString(), "R");

                    // il caso riguarda quando non risulta esistere più
                    if (saldoprecedente != 0 && Math.Abs(saldoprecedente) > 1)
                    {
                        // Reached only when the absolute value of J exceeds 1, so differences of
                        // up to one unit are ignored. Column M must hold the numeric record Id
                        // written with the invoice; a row without it throws here. When the
                        // document is more than 365 days older than today, its J cell turns red
                        // and its J value is added to the running total in column J of the totals
                        // row.
                        int numerodocumento = Convert.ToInt32(excelClienti.LeggiCella("M" + i.ToString()).ToString());
                        DateTime data = provider.LeggiDataDocumento(numerodocumento);
                        if ((DateTime.Now.Date - data.Date).Days > 365)
                        {
                            excelClienti.ColoreCellaRGB("J" + i.ToString(), 255, 0, 0);
                            importoPrecedenteFornitore += saldoprecedente;
                            excelClienti.ScriviCella("J" + (ultimaRigaExcelClienti + 1).ToString(), importoPrecedenteFornitore.ToString());
                            excelClienti.FormatoNumeroricoCella("J" + (ultimaRigaExcelClienti + 1).ToString(), "0.##");
                            excelClienti.AllineamentoCella("J" + (ultimaRigaExcelClienti + 1).ToString(), "R");

                        }
                    }

                    // This write sits inside the loop, so the totals row in column H is refreshed
                    // after every row and holds the full sum of H once the loop ends.
                    excelClienti.ScriviCella("H" + (ultimaRigaExcelClienti + 1).ToString(), importoCorrenteFornitore.ToString());
                    excelClienti.FormatoNumeroricoCella("H" + (ultimaRigaExcelClienti + 1).ToString(), "0.##");
                    excelClienti.AllineamentoCella("H" + (ultimaRigaExcelClienti + 1).ToString(), "R");
                }
                // The customer workbook is saved and closed before the supplier pass; after this
                // point only the supplier workbook is used.
                excelClienti.SaveAs(percorsoClienti);
                excelClienti.Close();


                // Supplier rows use the same G, H and J formulas on the supplier sheet's columns.
                // H is not totalled here, and the J total carries on from the value
                // importoPrecedenteFornitore reached in the customer loop.
                for (int i = 1; i <= ultimaRigaExcelFornitori; i++)
                {
                    decimal importoTmp = 0;
                    decimal importo = 0;
                    decimal saldo = 0;
                    decimal incassa = 0;
                    decimal saldoincasso = 0;
                    decimal saldoprecedente = 0;
                    decimal incassacompleta = 0;

                    object tmp = excelFornitori.LeggiCella("D" + i.ToString());
                    if (tmp != null)
                        importoTmp = Convert.ToDecimal(tmp.ToString());

                    tmp = excelFornitori.LeggiCella("E" + i.ToString());
                    if (tmp != null)
                        importo = Convert.ToDecimal(tmp.ToString());

                    tmp = excelFornitori.LeggiCella("F" + i.ToString());
                    if (tmp != null)
                        incassa = Convert.ToDecimal(tmp.ToString());

                    tmp = excelFornitori.LeggiCella("I" + i.ToString());
                    if (tmp != null)
                        incassacompleta = Convert.ToDecimal(tmp.ToString());

                    saldo = importo - incassa;

                    // se l'incasso è totalmente pagato allora saldo azzerato
                    if (incassa != 0 && (importo == incassa || importo == 0))
                        saldo = 0;

                    // caso fringe
                    if (importo == 0 && incassa != 0)
                        saldo = importoTmp - incassa;

                    // caso quando teoricamente è stata liquidata ed esigibile (esigibile perchè il sezionale omaggi è omettere la stampa dei corrispettivi)
                    if (importo != 0 && incassa != 0)
                        saldo = importo + incassa;

                    excelFornitori.ScriviCella("G" + i.ToString(), saldo.ToString());
                    excelFornitori.FormatoNumeroricoCella("G" + i.ToString(), "0.##");
                    excelFornitori.AllineamentoCella("G" + i.ToString(), "R");

                    saldoincasso = importoTmp - saldo;
                    if (incassa != 0 && (importo == incassa || importo == 0))
                        saldoincasso = 0;
                    if (importo == 0 && incassa != 0)
                        saldoincasso = saldo;

                    excelFornitori.ScriviCella("H" + i.ToString(), saldoincasso.ToString());
                    excelFornitori.FormatoNumeroricoCella("H" + i.ToString(), "0.##");
                    excelFornitori.AllineamentoCella("H" + i.ToString(), "R");

                    saldoprecedente = saldoincasso - incassacompleta;

                    excelFornitori.ScriviCella("J" + i.ToString(), saldoprecedente.ToString());
                    excelFornitori.FormatoNumeroricoCella("J" + i.ToString(), "0.##");
                    excelFornitori.AllineamentoCella("J" + i.ToString(), "R");

                    if (saldoprecedente != 0 && Math.Abs(saldoprecedente) > 1)
                    {
                        // As on the customer side, column M must hold a numeric record Id on any
                        // row where the absolute value of J exceeds 1. The red mark and the
                        // running J total in the row below the last follow the same 365-day rule.
                        int numerodocumento = Convert.ToInt32(excelFornitori.LeggiCella("M" + i.ToString()).ToString());
                        DateTime data = provider.LeggiDataDocumento(numerodocumento);
                        if ((DateTime.Now.Date - data.Date).Days > 365)
                        {
                            excelFornitori.ColoreCellaRGB("J" + i.ToString(), 255, 0, 0);
                            importoPrecedenteFornitore += saldoprecedente;
                            excelFornitori.ScriviCella("J" + (ultimaRigaExcelFornitori + 1).ToString(), importoPrecedenteFornitore.ToString());
                            excelFornitori.FormatoNumeroricoCella("J" + (ultimaRigaExcelFornitori + 1).ToString(), "0.##");
                            excelFornitori.AllineamentoCella("J" + (ultimaRigaExcelFornitori + 1).ToString(), "R");
                        }
                    }
                }
                // SaveAs writes back to the path deleted at the start, so the file is recreated
                // with this run's content only.
                excelFornitori.SaveAs(percorsoFornitori);
                excelFornitori.Close();
            }

            // The box is printed when at least one of the four totals is neither null nor zero.
            // Its detail lines appear only in the final settlement month, so in any other month
            // only the header and footer rows are added.
            if (!DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.IsNullOrZero() || !DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.IsNullOrZero()
                || !DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente.IsNullOrZero() || !DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente.IsNullOrZero())
            {
                string rigaStampa = string.Empty;
                // The amount column is 13 characters wide, matching the PadLeft(…, 13) applied to
                // every value below.
                rigaStampa = "┌─────────────────────────────────────────────────────────────────────────────────────┬─────────────┐";
                AggiornaRiga(rigaStampa, itema);
                rigaStampa = "│Iva per cassa                                                                        │  Imponibile │";
                AggiornaRiga(rigaStampa, itema);
                rigaStampa = "├─────────────────────────────────────────────────────────────────────────────────────┼─────────────┤";
                AggiornaRiga(rigaStampa, itema);

                // Detail lines need StampaPeriodo to equal MeseLiquidazioneFinale.
                if (StampaPeriodo == MeseLiquidazioneFinale)
                {
                    // A null total also passes this != 0 test; the IsNullOrZero check below then
                    // prints a blank amount instead of a value.
                    if (DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente != 0)
                    {
                        // Under this licence code, for print year 2024, the total is set to 0
                        // after passing the test, so the VE37 line still prints but with a blank
                        // amount column.
                        if (InfoGlobali.LicenzaUso == "9999" && StampaEsercizio == 2024)
                            DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente = 0;


                        rigaStampa = "│ VE37 - Operazioni effettuate nell'anno ma con imposta esigibile in anni successivi  │";
                        if (!DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.IsNullOrZero())
                        {
                            string tmpriga = rigaStampa;
                            // The format '##,###,###.00' gives group separators and two decimals
                            // in the current culture; for example, 1234.5 prints as 1,234.50 under
                            // an English culture. The result is left-padded to 13 characters so
                            // the closing bar lines up.
                            rigaStampa = tmpriga + FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaCorrente.Value.ToString("##,###,###.00"), 13) + "│";
                        }
                        else
                            rigaStampa = rigaStampa + FunzioniStringhe.PadLeft(string.Empty, 13) + "│";

                        AggiornaRiga(rigaStampa, itema);
                    }

                    if (DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente != 0)
                    {
                        // The year is inserted into the label, so the row width assumes a
                        // four-digit year; ToString("####") prints 2023 as 2023.
                        rigaStampa = "│ VE39 - Operazioni effettuate nell'anno precedente ma con imposta esigibile nel " + StampaEsercizio.ToString("####") + " │";
                        if (!DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente.IsNullOrZero())
                        {
                            string tmpriga = rigaStampa;
                            rigaStampa = tmpriga + FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.VenditeImponibileIvaPerCassaPrecedente.Value.ToString("##,###,###.00"), 13) + "│";
                        }
                        else
                            rigaStampa = rigaStampa + FunzioniStringhe.PadLeft(string.Empty, 13) + "│";

                        AggiornaRiga(rigaStampa, itema);
                    }

                    if (DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente != 0)
                    {
                        // Under this licence code, for print year 2024, the VF19 total is set to 0
                        // after the test, so the line prints with a blank amount.
                        if (InfoGlobali.LicenzaUso == "9999" && StampaEsercizio == 2024)
                            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente = 0;

                        rigaStampa = "│ VF19 - Acquisti effettuate nell'anno ma con imposta esigibile in anni successivi    │";
                        if (!DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.IsNullOrZero())
                        {
                            string tmpriga = rigaStampa;
                            rigaStampa = tmpriga + FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaCorrente.Value.ToString("##,###,###.00"), 13) + "│";
                        }
                        else
                            rigaStampa = rigaStampa + FunzioniStringhe.PadLeft(string.Empty, 13) + "│";

                        AggiornaRiga(rigaStampa, itema);
                    }

                    if (DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente != 0)
                    {
                        // Under this licence code, for print year 2020, the VF20 total is replaced
                        // by a fixed amount before printing; only the printed line and the stored
                        // field are affected, not the sheets.
                        if (InfoGlobali.LicenzaUso == "9999" && StampaEsercizio == 2020)
                            DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente = 525.29m;


                        rigaStampa = "│ VF20 - Acquisti effettuati nell'anno precedente ma con imposta esigibile nel " + StampaEsercizio.ToString("####") + "   │";

                        if (!DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente.IsNullOrZero())
                        {
                            string tmpriga = rigaStampa;
                            rigaStampa = tmpriga + FunzioniStringhe.PadLeft(DatiLiquidazioneAttivita.AcquistiImponibileIvaPerCassaPrecedente.Value.ToString("##,###,###.00"), 13) + "│";
                        }
                        else
                            rigaStampa = rigaStampa + FunzioniStringhe.PadLeft(string.Empty, 13) + "│";

                        AggiornaRiga(rigaStampa, itema);
                    }
                }

                // The footer is added whenever the header was, whether or not any detail line was
                // printed between them.
                rigaStampa = "└─────────────────────────────────────────────────────────────────────────────────────┴─────────────┘";
                AggiornaRiga(rigaStampa, itema);

            }

        }

    }
}
