/*
 * Part of the cash-desk view model. It refreshes the fiscal register (RT) data after a receipt and
 * writes an agency-specific export: Excel plus PDF from an embedded template, or a CSV. It also
 * updates advance-payment records, checks that payments and VAT lines agree with the document
 * total, handles leaving the screen and deletes documents behind a chain of guards and
 * confirmations. The methods share view-model state rather than parameters: CassaCorrente, DatiRT,
 * ContiDifferitiCorrente, StrutturaFiltro, the list of pages and the provider. Leaving or deleting
 * ends by closing the page or switching it through InfoPage.
 */
using CassaHotel.DataAccess;
using CassaHotel.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaHotel.Model;
using LibreriaModelStampe.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.IO;
using Libreria;
using LibreriaStampe.RegistratoreCassa;
using System.Collections.ObjectModel;
using Libreria.Model;
using LibreriaHotel;
using Libreria.GestioneTabelle;
using System.Windows.Controls;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Aggiorna i dati telematici
        /// </summary>
        private void AggiornaDatiRT()
        {
            // The user's PDF choice and e-mail address are saved here because the reload below
            // replaces the whole DatiRT object. They are copied back onto the fresh object
            // afterwards.
            bool? swPdf = DatiRT.swStampaPdf;
            string? IndirizzoEmail = DatiRT.IndirizzoEmail;
            // The register response for the current document is stored first, keyed by "H" and the
            // document id. LeggiRT then reads that same record back, so the two calls must stay in
            // this order.
            LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT("H", CassaCorrente.Id, CassaCorrente.DataDocumento, (int)CassaCorrente.Sezionale, RispostaRT);
            DatiRT = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("H", CassaCorrente.Id);
            DatiRT.swStampaPdf = swPdf;
            DatiRT.IndirizzoEmail = IndirizzoEmail;
            // If the register response reports no PDF, both saved choices are discarded, whatever
            // the user had set.
            if (!RispostaRT.swPdf)
            {
                DatiRT.swStampaPdf = false;
                DatiRT.IndirizzoEmail = string.Empty;
            }
            // This second save writes the restored or cleared PDF and e-mail fields into the
            // record just read.
            LibreriaStampe.RegistratoreCassa.DatiRT.AggiornaDatiRT(DatiRT);
        }

        /// <summary>
        /// Creazione file excel dcon estrattoconto
        /// </summary>
        private void FileExcelClub()
        {
            // There are two export branches. An agency with the invoice flag set and type "EF"
            // gets an Excel file plus a PDF. Otherwise licence "846" with agency code 25 gets a
            // CSV. Any other case writes nothing.
            if (ContiDifferitiCorrente!.Agenzia!.htlswInvoiceJet2.GetValueOrDefault() && ContiDifferitiCorrente!.Agenzia!.htlTipoInvoiceJet2 == "EF")
            {
                // Exactly one account must be selected. With zero or several selected, the method
                // returns silently and no file is created.
                if (ContiDifferitiCorrente.ListaConti.Count(x => x.Selezione == true) != 1) return;
                var assembly = GetType().Assembly;
                // The template is an embedded resource of this assembly. If it is not found, the
                // null-forgiving stream fails at the first use of stream.Length.
                var stream = assembly.GetManifestResourceStream("CassaHotel.Invoice Jet2.xlsx")!;
                // The target folder is a UNC path on the configured server share, and it is
                // created when missing.
                var directory = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\InvoicesJet2";
                if (!Directory.Exists(directory)) Directory.CreateDirectory(directory);
                // The name is the document number, "Y" and the year: document 125 of 2024 gives
                // "125Y2024". The same text goes into cell G20, and FileMode.Create overwrites an
                // earlier export of that document.
                var filename = CassaCorrente.NumeroDocumento.ToString() + "Y" + CassaCorrente.DataDocumento.Year.ToString();
                var file = directory + "\\" + filename + ".xlsx";
                // The template bytes are copied unchanged into the new file, which FunzioniExcel
                // then opens for editing.
                Byte[] bytes = new Byte[stream.Length];
                stream.Read(bytes, 0, bytes.Length);
                FileStream outfile = new(file, System.IO.FileMode.Create);
                outfile.Write(bytes, 0, bytes.Length);
                outfile.Flush();
                outfile.Close();
                var excel = new FunzioniExcel(file);
                // Sheet 1 is selected before any write, so all cell addresses below refer to it.
                excel.CambiaFoglio(1);
                // The company, its registry record, its sites and its activities are loaded. The
                // current activity then points to the site whose registry supplies the address.
                var dati = RicercaAziendaProvider.GetAzienda((int)StrutturaFiltro.IdAzienda!);
                var datianagrafica = GestioneAnagraficaProvider.GetAnagrafica(dati.IdAnagrafica);
                var listasedi = RicercaSedeProvider.GetSedi(dati.Codice);
                var listaattivita = RicercaAttivitaProvider.GetAttivita(dati.Codice);
                // First throws if the current activity or bridator site is not found in the company's
                // lists.
                var datiattivita = listaattivita.First(x => x.Id == StrutturaFiltro.IdAttivita);
                var datisede = listasedi.First(x => x.Id == datiattivita.IdSede);
                var sedelegaleazienda = GestioneAnagraficaProvider.GetAnagrafica(datisede.IdAnagrafica);
                excel.ScriviCellaTesto("B11", StrutturaFiltro.Descrizione);
                // The street address comes from the site's registry, while the postal code, the
                // town and the VAT number come from the company's registry.
                excel.ScriviCellaTesto("B13", sedelegaleazienda.IndirizzoLegaleCompleto + " - " + datianagrafica.CapLegale!.Trim() + " " + datianagrafica.DescrizioneComuneLegale + " (ITALY)");
                excel.ScriviCellaTesto("B15", datianagrafica.PartitaIva!);
                // For the e-mail, the site's address is used first, then the company's. If both
                // are empty, B17 keeps whatever the template holds.
                if (!string.IsNullOrEmpty(sedelegaleazienda.IndirizzoEmail))
                    excel.ScriviCellaTesto("B17", sedelegaleazienda.IndirizzoEmail);
                else if (!string.IsNullOrEmpty(datianagrafica.IndirizzoEmail)) excel.ScriviCellaTesto("B17", datianagrafica.IndirizzoEmail);
                // The date is written as short-date text, then the cell is given an MM/dd/yyyy
                // number format.
                excel.ScriviCellaTesto("B20", CassaCorrente.DataDocumento.ToShortDateString());
                excel.FormatoNumeroricoCella("B20", "MM/dd/yyyy");
                excel.ScriviCellaTesto("G20", CassaCorrente.NumeroDocumento.ToString() + "Y" + CassaCorrente.DataDocumento.Year.ToString());
                // Row 26 holds the single selected account. Row 27 repeats the same totals, and
                // F29 gets the document total once more.
                var riga = 26;
                var conto = ContiDifferitiCorrente.ListaConti.First(x => x.Selezione);
                excel.ScriviCella("A" + riga.ToString(), conto.Intestazione);
                excel.ScriviCella("B" + riga.ToString(), conto.Conto.DataArrivo!.Value.ToShortDateString());
                excel.FormatoNumeroricoCella("B" + riga.ToString(), "MM/dd/yyyy");
                excel.ScriviCella("D" + riga.ToString(), conto.Voucher!);
                decimal imponibile = default, imposta = default;
                foreach (var iva in CassaCorrente.ListaIva!)
                {
                    imponibile += iva.Imponibile;
                    imposta += iva.Imposta.ToDecimal();
                }
                excel.ScriviCella("F" + riga.ToString(), imponibile);
                excel.ScriviCella("G" + riga.ToString(), imposta);
                excel.ScriviCella("H" + riga.ToString(), CassaCorrente.TotaleDocumento!);
                riga = 27;
                excel.ScriviCella("F" + riga.ToString(), imponibile);
                excel.ScriviCella("G" + riga.ToString(), imposta);
                excel.ScriviCella("H" + riga.ToString(), CassaCorrente.TotaleDocumento!);
                excel.ScriviCella("F29", CassaCorrente.TotaleDocumento!);
                var percorsoimmagine = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Immagini\\LogoJet2.png";
                // The logo is added only when the image file exists on the share, using fixed
                // placement values. Without it, the workbook is saved with no image.
                if (File.Exists(percorsoimmagine)) excel.AggiungiImmagine(percorsoimmagine, 352, 29, 375, 92);
                // The workbook is saved first, then exported as a PDF with the same base name in
                // the same folder, and closed last.
                excel.Save();
                excel.SaveAsPdf(directory + "\\" + filename);
                excel.Close();
            }
            else if (InfoGlobali.LicenzaUso == "846" && ContiDifferitiCorrente.Agenzia!.Codice == 25)
            {
                // The CSV goes to c:\temp and is named "Fattura <number>", then "-<suffix>" when a
                // receipt suffix is set, then " del <dd-MM-yyyy>.csv".
                var nomefile = "c:\\temp\\Fattura " + CassaCorrente.NumeroDocumento.ToString();
                if (!string.IsNullOrEmpty(StrutturaFiltro.SuffissoRicevute)) nomefile += "-" + StrutturaFiltro.SuffissoRicevute;
                nomefile += " del " + CassaCorrente.DataDocumento.ToString("dd-MM-yyyy") + ".csv";
                // One CSV line per selected account, each with bridator own document total. The amount
                // is repeated in the last three amount fields, with a fixed "10" VAT field between
                // currency and "VAT".
                StreamWriter wr = new StreamWriter(nomefile);
                foreach (var conto in ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione == true))
                {
                    var riga = "F;;;" + CassaCorrente.DataDocumento.ToString("dd-MM-yyyy") + ";" + conto.Voucher + ";Accomodation;";
                    riga += conto.Intestazione + ";" + conto.Conto.DataArrivo!.Value.ToString("dd-MM-yyyy") + ";1;1;";
                    riga += conto.Conto.TotaleDocumento.ToString() + ";EUR;10;VAT;";
                    riga += conto.Conto.TotaleDocumento.ToString() + ";";
                    riga += conto.Conto.TotaleDocumento.ToString();
                    wr.WriteLine(riga);
                }
                // The writer is flushed and closed only after every selected account has been
                // written.
                wr.Flush();
                wr.Close();
            }
        }

        /// <summary>
        /// Aggiornamento della tabella CassaAcconti 
        /// </summary>
        internal void AggiornaCassaAcconti()
        {
            // The advance table is updated from the current document alone, with null as the
            // second argument.
            provider.AggiornaCassaAcconti(CassaCorrente, null);
        }

        /// <summary>
        /// Aggiornamento degli acconti delle prenotazioni per l'incasso
        /// </summary>
        internal void AggiornaCassaAccontiPrenotazioni()
        {
            // The update is tried first from the list of reservation advances. When the provider
            // returns false, it falls back to the plain update from the document.
            var swpren = provider.AggiornaCassaAccontiPrenotazioni(ListaPrenotazioniAcconti!, CassaCorrente);
            if (!swpren)
            {
                AggiornaCassaAcconti();
            }
        }
        /// <summary>
        /// Two checks are run and both must pass. Payments plus suspended amounts must equal the
        /// total minus deposit, cash discount and unpaid amount, less any credit notes used.
        /// Non-free VAT lines must add up to the full total. A single error message is shown if
        /// either fails.
        /// </summary>
        internal bool ControlloDocumento()
        {
            bool swok = true;
            decimal totincasso;
            totincasso = default;
            // Example: total 200 and deposit 50 leave 150 to cover. Payments of 100 plus suspended
            // amounts of 50 make 150, so this check passes.
            foreach (var riga in CassaCorrente.ListaIncassi!) totincasso += riga.Valore;
            foreach (var riga in CassaCorrente.ListaSospesi!) totincasso += riga.Importo;
            decimal totdocumento = CassaCorrente.TotaleDocumento.ToDecimal();
            totdocumento -= CassaCorrente.CaparraDeposito.ToDecimal();
            totdocumento -= CassaCorrente.ScontoCassa.ToDecimal();
            totdocumento -= CassaCorrente.CorrispettivoNonPagato.ToDecimal();
            // The total is rounded to two decimals before the credit notes are subtracted. The
            // payment sum is rounded separately, so the two are compared at two decimals.
            totdocumento = Libreria.FunzioniNumeriche.Arrotonda(totdocumento, 2);
            if (ListaSospesiNC != null) totdocumento -= Libreria.FunzioniNumeriche.ToDecimal(ListaSospesiNC.Sum(s => s.Utilizzo));
            totincasso = Libreria.FunzioniNumeriche.Arrotonda(totincasso, 2);
            if (totincasso != totdocumento) swok = false;
            decimal totiva = default;
            // VAT lines whose free flag is null or false are counted. Lines marked as free are
            // left out of the comparison.
            foreach (var riga in CassaCorrente.ListaIva!.Where(z => z.swOmaggio == null || z.swOmaggio == false))
                totiva += riga.Imponibile + riga.Imposta.ToDecimal();
            // The total is read again with no deductions, because the VAT lines must match the
            // full document amount.
            totdocumento = CassaCorrente.TotaleDocumento.ToDecimal();
            totdocumento = Libreria.FunzioniNumeriche.Arrotonda(totdocumento, 2);
            totiva = Libreria.FunzioniNumeriche.Arrotonda(totiva, 2);
            if (totiva != totdocumento) swok = false;
            if (!swok)
            {
                MessageBox.Show("ATTENZIONE! Documento errato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            return swok;
        }


        /// <summary>
        /// Uscita dalla gestione con controllo per modifiche registrate
        /// </summary>
        internal void Esci()
        {
            // A new, unsaved document that already has a printed receipt number cannot be left.
            // The user must save it first.
            if ((CassaCorrente.Id == 0 && CassaCorrente.NumeroScontrino != null && CassaCorrente.NumeroScontrino != 0))
            {
                MessageBox.Show("ATTENZIONE! Scontrino stampato! Impossibile uscire senza salvare!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (swContoModificato)
            {
                // Exit without saving needs explicit consent, and the dialog defaults to No.
                var mr = System.Windows.MessageBox.Show("Confermi l'uscita senza salvare!", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No);
                if (mr == MessageBoxResult.No) return;
            }


            // A new document that already holds a number passes that number to ScalaNumerazione
            // for its CASSA series. The series is keyed by company, activity, working-date year,
            // section and document type.
            if (CassaCorrente.Id == 0 && CassaCorrente.NumeroDocumento != 0)
            {
                Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, DatiGeneraliHotel.DataLavoro.Year, (int)CassaCorrente.Sezionale!, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), CassaCorrente.NumeroDocumento);
                // Documents before 2019, or of types other than FT and NC, also call
                // ScalaSezionale once per account in ListaConti. Three accounts give three calls.
                if (CassaCorrente.DataDocumento.Year < 2019 || (CassaCorrente.TipoDocumento != "FT" && CassaCorrente.TipoDocumento != "NC"))
                {
                    for (int i = ListaConti!.Count(); i > 0; i--)
                        Varie.ScalaSezionale(StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, CassaCorrente.Sezionale!, CassaCorrente.NumeroFiscale!);
                }
            }
            // For deferred invoicing, the agency's lock on the FatturazioneDifferita table is
            // released on the way out.
            if (TipoDocumentoCorrente!.Codice == "FD" && ContiDifferitiCorrente != null) Lock.UnLockTable("FatturazioneDifferita", ContiDifferitiCorrente.Agenzia!.Id);
            if (TipoDocumentoCorrente!.Codice == "FD" || TipoDocumentoCorrente!.Codice == "NP")
            {
                // Once a number is assigned, the selected accounts are dropped from the agency. If
                // no number was assigned, their selection is cleared instead, so they can be
                // picked again.
                if (ContiDifferitiCorrente != null && CassaCorrente.NumeroDocumento != 0)
                {
                    ContiDifferitiCorrente.ListaConti = new ObservableCollection<ContoDifferito>(ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione == false));
                    // An agency left with no accounts is removed from the deferred list. Otherwise
                    // bridator count and amount are recomputed from the remaining accounts.
                    if (ContiDifferitiCorrente != null && ContiDifferitiCorrente.ListaConti.Count() == 0)
                    {
                        ListaContiDifferiti!.Remove(ContiDifferitiCorrente);
                    }
                    else
                    {
                        ContiDifferitiCorrente.NumeroConti = ContiDifferitiCorrente.ListaConti.Count();
                        ContiDifferitiCorrente.ImportoConti = ContiDifferitiCorrente.ListaConti.Sum(x => x.Conto.TotaleDocumento).ToDecimal();
                    }
                }
                else
                {
                    foreach (var riga in ContiDifferitiCorrente!.ListaConti.Where(x => x.Selezione == true)) riga.Selezione = false;
                }
                // The page closes when nothing is left to invoice: no agencies remain for FD, or
                // the current agency has no accounts for NP. Otherwise the commands are re-enabled
                // and the matching filter page is shown again.
                if ((TipoDocumentoCorrente!.Codice == "FD" && ListaContiDifferiti!.Count() == 0) || (TipoDocumentoCorrente!.Codice == "NP" && ContiDifferitiCorrente!.ListaConti.Count() == 0))
                {
                    InfoPage.EsciPage(ListaUC);
                }
                else
                {
                    swAbilitaIncasso = true;
                    swAbilitaSospeso = true;
                    swAbilitaModifica = true;
                    swAbilitaDettaglio = true;
                    if (TipoDocumentoCorrente!.Codice == "FD")
                        InfoPage.CambiaPage<UCCassaHotelFiltroFD>(ListaUC!, this);
                    else
                        InfoPage.CambiaPage<UCCassaHotelFiltroNP>(ListaUC!, this);
                }
            }
            else
            {
                InfoPage.EsciPage(ListaUC);
            }

        }
        /// <summary>
        /// Carica la lista ospiti
        /// </summary>
        /// <param name="camera">Camera da selezionare</param>
        internal void CaricaOspiti(string camera)
        {
            // Guests are loaded for the document's accommodation structure, its date and the given
            // room.
            ListaOspiti = provider.CaricaOspiti(CassaCorrente.IdStrutturaRicettiva, CassaCorrente.DataDocumento, camera);
        }


        /// <summary>
        /// Cancellazione del documento 
        /// </summary>
        internal void Cancella()
        {
            // The parameterless overload passes false, so every guard and every register-recovery
            // prompt applies.
            Cancella(false);
        }

        /// <summary>
        /// Cancellazione del documento 
        /// </summary>
        internal void Cancella(bool swforza)
        {
            // Forcing skips the checks for cancelled and just-printed receipts. It also skips the
            // register-recovery branch further down. The checks on electronic-invoice submission
            // and on use in settlements still apply.
            if (!swforza)
            {
                if (CassaCorrente.swAnnullato == true || !string.IsNullOrEmpty(CassaCorrente.NumeroFiscaleAnnullato))
                {
                    MessageBox.Show("Impossibile cancellare questo scontrino!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                if (CassaCorrente.Id == 0 && !CassaCorrente.NumeroScontrino.IsNullOrZero())
                {
                    MessageBox.Show("Impossibile cancellare uno scontrino appena stampato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            // Invoices and credit notes that already appear in the electronic-invoice table cannot
            // be deleted, even when forced.
            if (CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC")
            {
                if (provider.PresenzaTabellaFE(CassaCorrente.Id))
                {
                    MessageBox.Show("Impossibile cancellare un documento già inviato all'Agenzia delle Entrate!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
            }
            if (CassaCorrente.TipoDocumento == "RF")
            {
                if (provider.UtilizzataInDifferita(CassaCorrente.Id))
                {
                    MessageBox.Show("Impossibile cancellare un documento già utilizzato a saldo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }
                decimal? acconto;
                // A receipt already used as a settlement blocks deletion if its advance is
                // non-zero. A zero advance only sets swAccontoDaAzzerare, which the "AC" case
                // later passes to CancellaAcconto.
                if (provider.UtilizzataASaldo(CassaCorrente.Id, out acconto))
                {
                    if (!acconto.IsNullOrZero())
                    {
                        MessageBox.Show("Impossibile cancellare un documento di acconto già utilizzato a saldo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }
                    else
                    {
                        CassaCorrente.swAccontoDaAzzerare = true;
                    }
                }
            }
            // The final confirmation defaults to No. A document with Id 0 has nothing deleted, yet
            // the page still closes at the end.
            var iv = MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (iv == MessageBoxResult.No) return;
            else
            {
                if (CassaCorrente.Id != 0)
                {
                    // The rows linked to the document are removed by type first: advances for DC,
                    // ID and EP, and receipts and payments for IS and PF.
                    switch (CassaCorrente.TipoDocumento)
                    {
                        case "DC":
                        case "ID":
                        case "EP":
                            provider.CancellaCassaAcconti(CassaCorrente.Id);
                            break;

                        case "IS":
                        case "PF":
                            provider.CancellaIncassiPagamenti(CassaCorrente.Id);
                            break;
                    }
                    // For an RF or IC receipt that was printed, ControlloCancellazioneScontrino
                    // picks the recovery route. Every confirmed route except the last one issues a
                    // negative receipt through the register data.
                    if ((CassaCorrente.TipoDocumento == "RF" || CassaCorrente.TipoDocumento == "IC") && !CassaCorrente.NumeroScontrino.IsNullOrZero() && !swforza)
                    {
                        var cs = provider.ControlloCancellazioneScontrino(CassaCorrente.Id, DatiGeneraliHotel.DataLavoro);
                        switch (cs)
                        {
                            case "FD":
                                var mr = MessageBox.Show("Confermi la cancellazione dello scontrino con recupero del conto da fatturare?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                                if (mr == MessageBoxResult.No) return;
                                // The negative receipt is followed by deleting the advance, with
                                // the reset flag always false in this route.
                                provider.CreazioneRicevutaNegativa(DatiGeneraliHotel.DataLavoro, CassaCorrente.Id, false, DatiRT);
                                provider.CancellaAcconto(CassaCorrente.Id, false);
                                break;

                            case "AC":
                                mr = MessageBox.Show("Confermi la cancellazione dello scontrino per il reso di un acconto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                                if (mr == MessageBoxResult.No)
                                {
                                    return;
                                }
                                else
                                {
                                    provider.CreazioneRicevutaNegativa(DatiGeneraliHotel.DataLavoro, CassaCorrente.Id, false, DatiRT);
                                    provider.CancellaAcconto(CassaCorrente.Id, CassaCorrente.swAccontoDaAzzerare);
                                }
                                break;
                            case "AD":
                                mr = MessageBox.Show("Confermi la cancellazione dello scontrino con recupero degli addebiti relativi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                                if (mr == MessageBoxResult.No)
                                {
                                    return;
                                }
                                else
                                {
                                    // Here the negative receipt is created with true as its third
                                    // argument. The "CR" route does the same and then restores the
                                    // table.
                                    provider.CreazioneRicevutaNegativa(DatiGeneraliHotel.DataLavoro, CassaCorrente.Id, true, DatiRT);
                                }
                                break;
                            case "CR":
                                mr = MessageBox.Show("Confermi la cancellazione dello scontrino con recupero del tavolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                                if (mr == MessageBoxResult.No)
                                {
                                    return;
                                }
                                else
                                {
                                    provider.CreazioneRicevutaNegativa(DatiGeneraliHotel.DataLavoro, CassaCorrente.Id, true, DatiRT);
                                    provider.RecuperaTavolo(CassaCorrente.Id);
                                }
                                break;
                            case "TC":
                            case "TR":
                            default:
                                // For "TR" the user is first advised to recover the charges.
                                // Answering Yes leaves without deleting anything.
                                if (cs == "TR")
                                {
                                    mr = MessageBox.Show("Preferisci effettuare prima il recupero dei partiti (SCELTA CONSIGLIATA)?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                                    if (mr == MessageBoxResult.Yes) return;
                                }
                                mr = MessageBox.Show("Confermi la cancellazione dello scontrino per emettere un nuovo documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                                if (mr == MessageBoxResult.No) return;
                                // This route deletes nothing. The receipt is kept as
                                // CassaAnnullamento together with its service-linked detail rows.
                                // A positive copy becomes the current document, which can then be
                                // edited, and the method returns without closing the page.
                                CassaAnnullamento = CassaCorrente;
                                ListaDettagliPrecedenti = new ObservableCollection<Cassadettaglio>((CassaCorrente.ListaDettaglio!.Where(x => x.IdServizi != null)));
                                CassaCorrente = provider.CreazioneRicevutaPositiva(DatiGeneraliHotel.DataLavoro, CassaAnnullamento.Id);
                                AggiornaTotaleDocumento();
                                swTipoDocumentoModificabile = true;
                                swAbilitaDettaglio = true;
                                swAbilitaModifica = true;
                                return;
                        }
                    }
                    else
                    {
                        // Documents outside the register-recovery branch pass their number to
                        // ScalaNumerazione, are deleted with their register data, and are removed
                        // from the on-screen list if they are in it.
                        Libreria.Varie.ScalaNumerazione("CASSA", StrutturaFiltro.CodiceAzienda, StrutturaFiltro.CodiceAttivita, CassaCorrente.DataDocumento.Year, (int)CassaCorrente.Sezionale!, LibreriaHotel.VarieHotel.TipoDocumento(CassaCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), CassaCorrente.NumeroDocumento);
                        provider.CancellaCassa(CassaCorrente.Id);
                        LibreriaStampe.RegistratoreCassa.DatiRT.CancellaDatiRT("H", CassaCorrente.Id);
                        if (ListaCassa.FirstOrDefault(x => x.Id == CassaCorrente.Id) != null)
                            ListaCassa.Remove(ListaCassa.First(x => x.Id == CassaCorrente.Id));
                    }
                    if (CassaCorrente.Id != 0)
                    {
                        // The log text is built from CassaOriginale, not from the current
                        // document. The amount and the holder are appended only when present.
                        var descrizione = "Cancellazione movimento di cassa tipo" + CassaOriginale.TipoDocumento + " nr." + CassaOriginale.NumeroDocumento.ToString() + " del " + CassaOriginale.DataDocumento.ToShortDateString();
                        if (CassaOriginale.TotaleDocumento.HasValue) descrizione += " di Euro " + CassaOriginale.TotaleDocumento.ToString();
                        if (CassaOriginale.Intestatario != null) descrizione += " intestato a " + CassaOriginale.Intestatario.RagionprineVane;
                        Varie.RegistraLogOperazione("cassa", descrizione);
                    }
                }
            }
            // The page closes after every completed deletion and after an Id 0 confirmation. Only
            // the early returns and the new-document route skip this step.
            InfoPage.EsciPage(ListaUC);

        }

    }
}
