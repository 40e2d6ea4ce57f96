/*
 * Writes the cash documents as fixed-width accounting files and then zips them. EsportaBPoint
 * walks the documents sorted by date, kind and number. Each invoice or credit note is written at
 * once as one ledger entry, with its VAT rows and its customer row. Receipts ("RF") from the same
 * date are merged and written as one entry plus a transfer entry through a transitory account. The
 * writers share ProgressivoPN, the running entry number, and DocumentoCorrente, which supplies the
 * reason code and VAT account; a ledger writer must raise ProgressivoPN before that entry's VAT
 * rows are written so both carry the same number.
 */
using System;
using System.Collections;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using Libreria;
using Model = AcquisizioneFrontOffice.Model;

namespace AcquisizioneFrontOffice.VVModel
{
	public partial class AcquisizioneFrontOfficeVVM : System.ComponentModel.INotifyPropertyChanged
	{
        /// <summary>
        /// Needs ListaCassaEsporta, RaccordoCorrente, AziendaCorrente, PercorsoFile and
        /// DataPassaggio already set, and RaccordoCorrente.DataUltimoPassaggioContabilita must have
        /// a value, or building the archive name throws.
        /// </summary>
        private void EsportaBPoint()
        {
            // Each writer creates or overwrites its file: ledger rows go to MOVIM, VAT rows to
            // IVAMOV and customer rows to CLISISP.
            StreamWriter swmovim = new StreamWriter(PercorsoFile + "\\MOVIM");
            StreamWriter sweciva = new StreamWriter(PercorsoFile + "\\IVAMOV");
            StreamWriter swclienti = new StreamWriter(PercorsoFile + "\\CLISISP");

			ListaClientiBP = new ObservableCollection<int>();

            // Sorting by date first lets the receipt grouping below spot a day change by comparing
            // with the previous date. Within one date "FT" and "NC" sort before "RF", so a date's
            // invoices are written before that date's receipts are merged.
            ListaCassaEsporta = new ObservableCollection<Model.CassaEsporta>(ListaCassaEsporta
                .OrderBy(d => d.DataDocumento)
                .ThenBy(t => t.TipoDocumento)
                .ThenBy(n => n.NumeroDocumento));

            // State of the open receipt group: DataPrecedente is its date (null when no group is
            // open), the two lists collect its VAT and account rows, TotaleCorrispettivo its total
            // and CodiceCliente a customer code from its receipts.
            DateTime? DataPrecedente = null;
			ObservableCollection<Model.CassaEsportaIva> ListaIvaRF = new ObservableCollection<Model.CassaEsportaIva>();
            ObservableCollection<Model.CassaEsportaConti> ListaContiRF = new ObservableCollection<Model.CassaEsportaConti>();
			decimal TotaleCorrispettivo = 0;
            int CodiceCliente = 0;

            // Entry numbers restart for each export; every ledger writer adds one before writing,
            // so the first entry is 0000001.
            ProgressivoPN = 0;

            foreach (Model.CassaEsporta item_CassaEsporta in ListaCassaEsporta)
            {
                // DocumentoCorrente is a shared field that the writers read for the reason code
                // and VAT account, so it must point at the configuration of the kind being
                // written; it is null when no configured document has that code.
                DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item_CassaEsporta.TipoDocumento);
                switch (item_CassaEsporta.TipoDocumento)
                {
                    case "FT":  //Fattura
                    case "NC":  //Nota di Credito
						// An invoice reached while a receipt group is open belongs to a later
						// date, so the group is written first. Only a group with a nonzero total
						// is written here; a zero-total group keeps its state until the next date
						// change or the end.
						if (TotaleCorrispettivo != 0)
						{
                            // The receipt writers read DocumentoCorrente, so it is switched to the
                            // "RF" configuration for the flush and set back to the invoice kind
                            // afterwards.
                            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "RF");
							EsportaContabilitaRFBPoint(DataPrecedente, CodiceCliente, ListaIvaRF, ListaContiRF, swmovim, sweciva);

							// Clearing DataPrecedente makes the next receipt open a fresh group,
							// which also resets CodiceCliente.
							DataPrecedente = null;
							ListaIvaRF = new ObservableCollection<Model.CassaEsportaIva>();
							ListaContiRF = new ObservableCollection<Model.CassaEsportaConti>();
							TotaleCorrispettivo = 0;
                            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item_CassaEsporta.TipoDocumento);
						}
                        DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == item_CassaEsporta.TipoDocumento);
                        EsportaContabilitaBPointFTNC(item_CassaEsporta, swmovim, sweciva, swclienti);
						break;
                    case "RF":  //Corrispettivo
                        // No group is open, so this receipt starts one with its own date.
                        if (DataPrecedente == null)
                        {
                            DataPrecedente = item_CassaEsporta.DataDocumento;
							ListaIvaRF = new ObservableCollection<Model.CassaEsportaIva>();
                            ListaContiRF = new ObservableCollection<Model.CassaEsportaConti>();
							TotaleCorrispettivo = 0;
                            CodiceCliente = 0;
                        }
						// Same date as the open group: the receipt's VAT and account rows are
						// passed to EsportaTeamSystemSommaIvaConti along with the group lists, and
						// its total is added. Example: three receipts on one date with totals 10,
						// 20 and 30 give TotaleCorrispettivo 60 and a single pair of entries.
						if (DataPrecedente == item_CassaEsporta.DataDocumento)
						{
							EsportaTeamSystemSommaIvaConti(item_CassaEsporta.ListaIva, item_CassaEsporta.ListaConti, ListaIvaRF, ListaContiRF);
							TotaleCorrispettivo += item_CassaEsporta.TotaleDocumento.ToDecimal();
                            CodiceCliente = item_CassaEsporta.Clifor.Codice;
						}
						else
						{
                            // The date changed: the previous date's group is written out, then a
                            // new group is seeded with this receipt.
                            DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "RF");
                            EsportaContabilitaRFBPoint(DataPrecedente, CodiceCliente, ListaIvaRF, ListaContiRF, swmovim, sweciva);

                            DataPrecedente = item_CassaEsporta.DataDocumento;
							ListaIvaRF = new ObservableCollection<Model.CassaEsportaIva>();
							ListaContiRF = new ObservableCollection<Model.CassaEsportaConti>();
							TotaleCorrispettivo = 0;
							EsportaTeamSystemSommaIvaConti(item_CassaEsporta.ListaIva, item_CassaEsporta.ListaConti, ListaIvaRF, ListaContiRF);
							TotaleCorrispettivo += item_CassaEsporta.TotaleDocumento.ToDecimal();
						}
						break;
					default:
						break;
				}
			}

			// A group still open after the last document is written here. This test counts
			// collected account rows, not the total, so a zero-total group that has rows is still
			// written.
			if (ListaContiRF.Count() != 0)
			{
                DocumentoCorrente = RaccordoCorrente.ListaDocumenti.FirstOrDefault(x => x.CodiceDocumento == "RF");
                EsportaContabilitaRFBPoint(DataPrecedente, CodiceCliente, ListaIvaRF, ListaContiRF, swmovim, sweciva);
			}

            // The writers are closed before zipping so every buffered row is in the files.
            swmovim.Flush();
            swmovim.Close();
            sweciva.Flush();
            sweciva.Close();
            swclienti.Flush();
            swclienti.Close();

            ArrayList at = new ArrayList();
            at.Add(PercorsoFile + "\\MOVIM");
            at.Add(PercorsoFile + "\\IVAMOV");
            at.Add(PercorsoFile + "\\CLISISP");

			// The archive name is the three-digit link code, then the day after the last
			// accounting run and the current run date, each as day-month-two-digit-year. The
			// substrings assume a short date laid out like dd/MM/yyyy (day at 0-1, month at 3-4,
			// year at 6-9); other culture formats yield other pieces. Example: code 7 gives
			// "007-dd-MM-yy dd-MM-yy.zip".
			DateTime? dataprecedente = RaccordoCorrente.DataUltimoPassaggioContabilita;
			string primadata = dataprecedente.Value.AddDays(1).ToShortDateString();
			string secondadata = DataPassaggio.ToShortDateString();

			string total = PercorsoFile + "\\" + RaccordoCorrente.Codice.ToString("000") + "-" +
							primadata.Substring(0, 2) + "-" + primadata.Substring(3, 2) + "-" + primadata.Substring(8, 2) + " " +
							secondadata.Substring(0, 2) + "-" + secondadata.Substring(3, 2) + "-" + secondadata.Substring(8, 2) + ".zip";
            Zip.ZipFiles(total, at);
            MessageBox.Show("File zippato creato correttamente");
        }

		/// <summary>
		/// Order matters: the ledger writer raises ProgressivoPN and the VAT writer reads it, so
		/// the VAT rows carry the number of the entry just written.
		/// </summary>
		private void EsportaContabilitaBPointFTNC(Model.CassaEsporta item, StreamWriter swconti, StreamWriter swiva, StreamWriter swclienti)
		{
			EsportaContabilitaBPointConti(item, swconti);
			EsportaContabilitaBPointIva(item.ListaIva, swiva);
			EsportaContabilitaBPointCliente(item, swclienti);
        }

		/// <summary>
		/// Writes one date's merged receipts as two entries. The first holds the credit rows plus a
		/// debit on the transitory account. The second moves the debit rows out of that account.
		/// Example: debit rows of 100 and 50 give a total of 150; the first entry is transitory D
		/// 150 followed by the credit rows, and the second is D 100, D 50, transitory A 150.
		/// </summary>
		private void EsportaContabilitaRFBPoint(DateTime? dataprecedente, int codicecliente, ObservableCollection<Model.CassaEsportaIva> ivarf, ObservableCollection<Model.CassaEsportaConti> contirf, StreamWriter swconti, StreamWriter swiva)
		{
            decimal totaleimponibile = 0;
            foreach (Model.CassaEsportaConti itemc in contirf)
            {
                // Ordine 1 marks debit rows (no credit amount, or TipoConto "I") and 2 marks
                // credit rows; the filters below split the rows by this value. The row objects are
                // shared with the caller's list, so these changes stay on them.
                if (itemc.Avere.IsNullOrZero() || itemc.TipoConto == "I")
                    itemc.Ordine = 1;
                else
                    itemc.Ordine = 2;

                // General-ledger rows without an account code get one by TipoConto: "U" or "A"
                // take the advance account when one is set, a blank kind takes
                // SottocontoSoggiorno, and "V" takes the current document's VAT account. Any other
                // kind keeps 0 and is dropped by the filters below.
                if (itemc.Tipo == "G" && itemc.CodiceConto == 0)
                {
                    if ((itemc.TipoConto == "U" || itemc.TipoConto == "A") && !RaccordoCorrente.SottocontoAcconto.IsNullOrZero())
                        itemc.CodiceConto = RaccordoCorrente.SottocontoAcconto.Value;

                    if (itemc.TipoConto == null || itemc.TipoConto == "")
                        itemc.CodiceConto = RaccordoCorrente.SottocontoSoggiorno.Value;

                    if (itemc.TipoConto == "V")
                        itemc.CodiceConto = DocumentoCorrente.SottocontoIVA.Value;
                }

                // Only debit rows add to totaleimponibile, which becomes the amount moved through
                // the transitory account.
                if (itemc.Ordine == 1)
                    totaleimponibile += itemc.Imponibile.ToDecimal();
            }

            // The transfer entry holds the debit rows that have an account code, plus a credit on
            // the transitory account for their total; ordering by Ordine puts the debits first.
            ObservableCollection<Model.CassaEsportaConti> contidare = new ObservableCollection<Model.CassaEsportaConti>(contirf.Where(x => !x.CodiceConto.IsNullOrZero() && x.Ordine == 1));
            Model.CassaEsportaConti contigiroconto = new Model.CassaEsportaConti();
            contigiroconto.Tipo = "G";
            contigiroconto.CodiceConto = RaccordoCorrente.SottocontoTransitorioCorrispettivi.ToLong();
            contigiroconto.Imponibile = totaleimponibile;
            contigiroconto.Dare = null;
            contigiroconto.Avere = totaleimponibile;
            contigiroconto.Ordine = 2;
            contigiroconto.TipoConto = "U";
            contidare.Add(contigiroconto);
            contidare = new ObservableCollection<Model.CassaEsportaConti>(contidare.OrderBy(x => x.Ordine));

            // The mirror debit on the transitory account is added to the credit rows for the first
            // entry. The final filter drops any row without a nonzero code, this one included if
            // the transitory account gives none.
            Model.CassaEsportaConti conticassa = new Model.CassaEsportaConti();
            conticassa.Tipo = "G";
            conticassa.CodiceConto = RaccordoCorrente.SottocontoTransitorioCorrispettivi.ToLong();
            conticassa.Imponibile = totaleimponibile;
            conticassa.Dare = totaleimponibile;
            conticassa.Avere = null;
            conticassa.Ordine = 1;
            conticassa.TipoConto = "I";
            contirf = new ObservableCollection<Model.CassaEsportaConti>(contirf.Where(x => !x.CodiceConto.IsNullOrZero() && x.Ordine == 2));
            contirf.Add(conticassa);
            contirf = new ObservableCollection<Model.CassaEsportaConti>(contirf.Where(x => !x.CodiceConto.IsNullOrZero()).OrderBy(x => x.Ordine));

            // ContiRF raises ProgressivoPN, the VAT rows then take that same number, and the
            // transfer entry raises it again, so the VAT rows belong to the first entry.
            EsportaContabilitaBPointContiRF(dataprecedente, codicecliente, contirf, swconti);
            EsportaContabilitaBPointIva(ivarf, swiva);
            EsportaContabilitaBPointContiRFGiroconto(dataprecedente, codicecliente, contidare, swconti);
        }

		private void EsportaContabilitaBPointConti(Model.CassaEsporta item, StreamWriter swconti)
        {
            // fattore turns amounts into cents for the 13-digit amount field.
            int fattore = 100;
            int i = 0;
			String riga;

            // One entry number per document; i numbers the rows inside it from 001, and skipped
            // rows use no number.
            ProgressivoPN += 1;
            riga = String.Empty;

            foreach (Model.CassaEsportaConti itemc in item.ListaConti)
            {
                if (itemc.Avere.IsNullOrZero() || itemc.TipoConto == "I")
                    itemc.Ordine = 1;
                else
                    itemc.Ordine = 2;
            }
            // OrderBy is stable, so debits come before credits and each side keeps its original
            // order.
            item.ListaConti = new ObservableCollection<Model.CassaEsportaConti>(item.ListaConti.OrderBy(x => x.Ordine));

            foreach (Model.CassaEsportaConti itemc in item.ListaConti)
            {
                if (itemc.Tipo == "G" && itemc.CodiceConto == 0)
                {
                    if ((itemc.TipoConto == "U" || itemc.TipoConto == "A") && !RaccordoCorrente.SottocontoAcconto.IsNullOrZero())
                        itemc.CodiceConto = RaccordoCorrente.SottocontoAcconto.Value;

                    if (itemc.TipoConto == null || itemc.TipoConto == "")
                        itemc.CodiceConto = RaccordoCorrente.SottocontoSoggiorno.Value;

                    if (itemc.TipoConto == "V")
                        itemc.CodiceConto = DocumentoCorrente.SottocontoIVA.Value;
                }

                // A general-ledger row is written only with a nonzero account code; any other row
                // only when the document has a nonzero customer code.
                if ((!itemc.CodiceConto.IsNullOrZero() && itemc.Tipo == "G") || (!item.Clifor.Codice.IsNullOrZero() && itemc.Tipo != "G"))
                {
                    i += 1;

                    // Fixed-width record: tax code 16, VAT number 11 and name 50 characters, then
                    // the year fields, entry kind, entry number, row number and a YYMMDD date.
                    riga = FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale, 16);
                    riga += FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11);
                    riga += FunzioniStringhe.PadRight(AziendaCorrente.RagionprineVane, 50);
                    // Substring(2, 2) keeps the last two digits of a four-digit year, written
                    // three times in a row.
                    riga += item.DataDocumento.Year.ToString().Substring(2, 2);
                    riga += item.DataDocumento.Year.ToString().Substring(2, 2);
                    riga += item.DataDocumento.Year.ToString().Substring(2, 2);
                    // "V" marks a sales entry for invoices and credit notes, "S" a receipt.
                    if (item.TipoDocumento == "FT" || item.TipoDocumento == "NC")
                        riga += "V";
                    if (item.TipoDocumento == "RF")
                        riga += "S";
                    riga += "N";
                    riga += ProgressivoPN.ToString("0000000");
                    riga += i.ToString("000");
                    riga += item.DataDocumento.Year.ToString().Substring(2, 2);
                    riga += item.DataDocumento.Month.ToString("00");
                    riga += item.DataDocumento.Day.ToString("00");

                    // The account field is 12 characters: a customer row is the customers account
                    // in 6 digits plus the customer code in 6 digits; a general row is the code
                    // left-aligned and padded with spaces, so 4010 becomes "4010" plus 8 spaces.
                    switch (itemc.Tipo)
                    {
                        case "C":
                            riga += RaccordoCorrente.SottocontoClienti.Value.ToString("000000");
                            riga += item.Clifor.Codice.ToString("000000");
                            break;
                        case "G":
                            int lungh = itemc.CodiceConto.ToString().Length;
                            lungh = 12 - lungh;
                            riga = riga + itemc.CodiceConto.ToString() + FunzioniStringhe.PadRight("", lungh);
                            break;
                    }
                    // "03" for invoices and credit notes, "04" for receipts, followed by the
                    // 2-digit VAT sezionale.
                    if (item.TipoDocumento == "FT" || item.TipoDocumento == "NC")
                        riga += "03";
                    if (item.TipoDocumento == "RF")
                        riga += "04";
                    riga += RaccordoCorrente.SezionaleIva.Value.ToString("00");
                    riga += FunzioniStringhe.PadRight(item.NumeroDocumento, 7);
                    riga += "3";
                    riga += "R";
                    riga += "000";
                    riga += FunzioniStringhe.PadRight(DocumentoCorrente.CausaleContabile, 5);
                    riga += "0";
                    riga += "P";
                    // The amount is written in cents and truncated by the int cast: 123.456
                    // becomes 12345.6, then 12345, then "0000000012345". A negative value uses "-"
                    // and 12 digits, so the field stays 13 characters wide.
                    riga += ((int)(itemc.Imponibile * fattore)).ToString("0000000000000;-000000000000;0000000000000");
                    // Same debit test as the Ordine assignment, so the debit/credit flag matches
                    // the row order.
                    if (itemc.Avere.IsNullOrZero() || itemc.TipoConto == "I")
                        riga += "D";
                    else
                        riga += "A";
                    riga += FunzioniStringhe.PadRight("", 30);

                    riga += item.DataDocumento.Year.ToString().Substring(2, 2);
                    riga += item.DataDocumento.Month.ToString("00");
                    riga += item.DataDocumento.Day.ToString("00");
                    riga += FunzioniStringhe.PadRight(item.NumeroDocumento, 7);
                    // "2" when GestioneAnagrafica.Varie.PersonaFisica accepts the subject type,
                    // otherwise a blank.
                    if (GestioneAnagrafica.Varie.PersonaFisica(item.Anagrafica.TipoSoggetto))
                        riga += "2";
                    else
                        riga += " ";
                    riga += " ";
                    riga += FunzioniStringhe.PadRight("", 20);
                    riga += Environment.NewLine;
                    swconti.Write(riga);
                }
            }
        }

		/// <summary>
		/// Same record layout as the document writer, for a date's merged receipts: the date is the
		/// group's date, the kind is "S", customer rows use the codicecliente passed in, and every
		/// row in contirf is written because the caller already filtered them.
		/// </summary>
		private void EsportaContabilitaBPointContiRF(DateTime? dataprecedente, int codicecliente, ObservableCollection<Model.CassaEsportaConti> contirf, StreamWriter swconti)
		{
            int fattore = 100;
            int i = 0;
			String riga;

            ProgressivoPN += 1;
            riga = String.Empty;

            foreach (Model.CassaEsportaConti itemrf in contirf)
            {
                i += 1;

                riga = FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale, 16);
                riga += FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11);
                riga += FunzioniStringhe.PadRight(AziendaCorrente.RagionprineVane, 50);
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += "S";
                riga += "N";
                riga += ProgressivoPN.ToString("0000000");
                riga += i.ToString("000");
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += dataprecedente.Value.Month.ToString("00");
                riga += dataprecedente.Value.Day.ToString("00");
                switch (itemrf.Tipo)
                {
                    case "C":
                        riga += RaccordoCorrente.SottocontoClienti.Value.ToString("000000") + codicecliente.ToString("000000");
                        break;
                    case "G":
                        int lungh = itemrf.CodiceConto.ToString().Length;
                        lungh = 12 - lungh;
                        riga = riga + itemrf.CodiceConto.ToString() + FunzioniStringhe.PadRight("", lungh);
                        break;
                }

                // A merged day has no single document, so the document number is written as zeros.
                riga += "04"; //Corrispettivo
                riga += RaccordoCorrente.SezionaleIva.Value.ToString("00");
                riga += "0000000";
                riga += "3";
                riga += "R";
                riga += "000";
                riga += FunzioniStringhe.PadRight(DocumentoCorrente.CausaleContabile, 5);
                riga += "0";
                riga += "P";

                riga += ((int)(itemrf.Imponibile * fattore)).ToString("0000000000000;-000000000000;0000000000000");
                if (itemrf.Avere.IsNullOrZero() || itemrf.TipoConto == "I")
                    riga += "D";
                else
                    riga += "A";
                riga += FunzioniStringhe.PadRight("", 30);

                // The trailing document date and number are zero-filled for the same reason.
                riga += "000000";
                riga += "0000000";
                riga += " ";
                riga += " ";
                riga += FunzioniStringhe.PadRight("", 20);
                riga += Environment.NewLine;
                swconti.Write(riga);
            }
        }

		/// <summary>
		/// Writes the second entry of a receipt date, which moves the summed debits out of the
		/// transitory account. It takes its own entry number after the VAT rows of the first entry.
		/// </summary>
		private void EsportaContabilitaBPointContiRFGiroconto(DateTime? dataprecedente, int codicecliente, ObservableCollection<Model.CassaEsportaConti> contidare, StreamWriter swconti)
		{
            int fattore = 100;
            int i = 0;
			String riga;

            ProgressivoPN += 1;
            riga = String.Empty;

            foreach (Model.CassaEsportaConti itemrf in contidare)
            {
                i += 1;

                riga = FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale, 16);
                riga += FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11);
                riga += FunzioniStringhe.PadRight(AziendaCorrente.RagionprineVane, 50);
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                // The transfer entry is written with type "P" and bridator own reason code, not the
                // document's reason code.
                riga += "P";
                riga += "N";
                riga += ProgressivoPN.ToString("0000000");
                riga += i.ToString("000");
                riga += dataprecedente.Value.Year.ToString().Substring(2, 2);
                riga += dataprecedente.Value.Month.ToString("00");
                riga += dataprecedente.Value.Day.ToString("00");

                // Every row in the transfer entry is written as a general-ledger account, whatever
                // bridator Tipo.
                int lungh = itemrf.CodiceConto.ToString().Length;
                lungh = 12 - lungh;
                riga = riga + itemrf.CodiceConto.ToString() + FunzioniStringhe.PadRight("", lungh);

                // Fixed "01" values stand where the other writers put the document kind and the
                // VAT sezionale.
                riga += "01";
                riga += "01";
                riga += "0000000";
                riga += "3";
                riga += "R";
                riga += "000";
                riga += FunzioniStringhe.PadRight(RaccordoCorrente.CausaleGirocondoCorrispettivi, 5);
                riga += "0";
                riga += "P";

                riga += ((int)(itemrf.Imponibile * fattore)).ToString("0000000000000;-000000000000;0000000000000");
                // The transitory row built with Avere set comes out as "A"; the debit rows come
                // out as "D".
                if (itemrf.Avere.IsNullOrZero() || itemrf.TipoConto == "I")
                    riga += "D";
                else
                    riga += "A";
                riga += FunzioniStringhe.PadRight("", 30);

                riga += "000000";
                riga += "0000000";
                riga += " ";
                riga += " ";
                riga += FunzioniStringhe.PadRight("", 20);
                riga += Environment.NewLine;
                swconti.Write(riga);
            }
        }

		/// <summary>
		/// Writes one row per VAT line under the current ProgressivoPN, so it must run right after
		/// the ledger writer for the same entry; ndo numbers these rows in 2 digits from 01.
		/// </summary>
		private void EsportaContabilitaBPointIva(ObservableCollection<Model.CassaEsportaIva> listaiva, StreamWriter swiva)
        {
            string riga = String.Empty;
            int ndo = 0;
            foreach (Model.CassaEsportaIva itemi in listaiva)
            {
                ndo += 1;

                riga = FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale, 16);
                riga += FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11);
                riga += FunzioniStringhe.PadRight(AziendaCorrente.RagionprineVane, 50);
                riga += ProgressivoPN.ToString("0000000");
                riga += ndo.ToString("00");
                riga += "P";
                // Imponibile is formatted without a cast, so it is rounded, while Imposta below is
                // truncated by the int cast: 0.126 gives 13 here but 12 for the tax.
                riga += (itemi.Imponibile * 100).ToString("0000000000000");
                riga += "P";
                riga += ((int)(itemi.Imposta.ToDecimal() * 100)).ToString("0000000000000");
                riga += FunzioniStringhe.PadRight(DocumentoCorrente.CausaleContabile, 5);
                // First throws if no "V" movement in the link has this VAT code; the matching rate
                // is written padded to 3 characters.
                Model.Raccordihotelmovimenti rh = RaccordoCorrente.ListaMovimenti.First(x => x.Tipo == "V" && x.CodiceIva == itemi.CodiceIva);
                riga += FunzioniStringhe.PadRight(rh.AliquotaIva.Value.ToString(), 3);
                riga += "00";
                riga += "N";
                riga += " ";
                riga += "      ";
                riga += " ";
                riga += "10000"; //Percentuale Indetraibilita.
                riga += "   ";
                riga += "   ";
                riga += " ";
                riga += "  ";
                riga += "  ";
                riga += "0000";
                riga += "                ";
                riga += Environment.NewLine;
                swiva.Write(riga);
            }
        }
    }
}
