/*
 * Handles user-triggered actions on the hotel cash view model. It imports chosen XML files one at
 * a time through RegistraXml, and it fills the payer and cancellation tooltips for the current
 * cash record from the provider. It also builds a Jet2 invoice workbook and PDF for each selected
 * deferred bill. For each invoice, an embedded xlsx template is copied to a shared network folder,
 * company, bill and VAT figures are written into fixed cells, a logo is added if present, and both
 * formats are saved.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Input;
using CassaHotel.DataAccess;
using CassaHotel.Model;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.ClientiFornitori;
using LibreriaHotel.Controlli;
using LibreriaModelStampe.Model;
using static Libreria.FunzioniNumeriche;

namespace CassaHotel.VVModel
{
	public partial class CassaHotelVVM : INotifyPropertyChanged
	{
		internal void ImportaXml()
		{
			// SceltaFile returns a list filtered by the "xml" extension, and a null or empty
			// result ends the import with nothing done.
			string[] files = Varie.SceltaFile("xml");
			if (files == null || files.Count() == 0)
				return;
			foreach (string file in files)
				RegistraXml(file);
		}

		internal void VisualizzaPagante()
		{
			// CassaCorrente must be set before this is called, because its Id is passed to the
			// provider.
			ToolTipNonPagato = provider.VisualizzaPagante(CassaCorrente.Id);
		}

		internal void VisualizzaAnnullamento()
		{
			ToolTipAnnullamento = provider.VisualizzaAnnullamento(CassaCorrente.Id);
		}

		internal void FileExcelJet2()
		{
			// With no bill selected, the method returns before changing the cursor, writing files
			// or showing the completion message.
			if (ContiDifferitiCorrente.ListaConti.Count(x => x.Selezione) == 0)
				return;

			Cursor precedente = Mouse.OverrideCursor;
			// The previous cursor is kept so it can be put back once every selected bill has been
			// processed.
			Mouse.OverrideCursor = Cursors.Wait;

			foreach (ContoDifferito c in ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione))
			{
				Assembly a = this.GetType().Assembly;

				// The template is read from the assembly's embedded resources for every bill.
				// Because the copy uses FileMode.Create, an existing workbook with the same name
				// is replaced.
				Stream s = a.GetManifestResourceStream("CassaHotel.Invoice Jet2.xlsx");
				string path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\InvoicesJet2";
				// The network folder is created on first use.
				if (!Directory.Exists(path))
					Directory.CreateDirectory(path);
				// Base name is "RF" + document number + "Y" + document year, for example 1234 in
				// 2024 gives "RF1234Y2024". The same name is used for the xlsx, the PDF and cell
				// G20, so regenerating a bill overwrites bridator earlier files.
				string nomefile = @"RF" + c.Conto.NumeroDocumento.ToString() + @"Y" + c.Conto.DataDocumento.Year.ToString();
				string filename = path + @"\" + nomefile + ".xlsx";
				Byte[] b = new byte[s.Length];
				s.Read(b, 0, b.Length);
				FileStream fs = new FileStream(filename, FileMode.Create);
				fs.Write(b, 0, b.Length);
				fs.Flush();
				fs.Close();

				FunzioniExcel excel = new FunzioniExcel(filename);
				excel.CambiaFoglio(1);
				// ana is the company's registry record, and ana1 is the registry record of the
				// site linked to the filtered activity.
				Aziende azienda = RicercaAziendaProvider.GetAzienda((int)StrutturaFiltro.IdAzienda);
				Anagrafica ana = GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);
				ObservableCollection<Sedi> sedi = RicercaSedeProvider.GetSedi(azienda.Codice);
				ObservableCollection<Attivita> attivita = RicercaAttivitaProvider.GetAttivita(azienda.Codice);
				// First throws if the filtered activity, or below bridator site, is not among the
				// company's records.
				Attivita datiattivita = attivita.First(x => x.Id == StrutturaFiltro.IdAttivita);
				Sedi sede = sedi.First(x => x.Id == datiattivita.IdSede);
				Anagrafica ana1 = GestioneAnagraficaProvider.GetAnagrafica(sede.IdAnagrafica);
				excel.ScriviCellaTesto("B11", StrutturaFiltro.Descrizione);
				// The address line joins the site's street address with the company's postal code
				// and town.
				excel.ScriviCellaTesto("B13", ana1.IndirizzoLegaleCompleto + " - " + ana.CapLegale.Trim() + " " + ana.DescrizioneComuneLegale + " (ITALY)");
				excel.ScriviCellaTesto("B15", ana.PartitaIva);
				// The site email is preferred, with the company email as fallback. If both are
				// empty, B17 keeps the template's content.
				if (!string.IsNullOrEmpty(ana1.IndirizzoEmail))
					excel.ScriviCellaTesto("B17", ana1.IndirizzoEmail);
				else if (!string.IsNullOrEmpty(ana.IndirizzoEmail))
					excel.ScriviCellaTesto("B17", ana.IndirizzoEmail);

				excel.ScriviCellaTesto("B20", c.Conto.DataDocumento.ToShortDateString());
				// The date is written as short-date text and the cell is then given a
				// month/day/year format.
				excel.FormatoNumeroricoCella("B20", "MM/dd/yyyy");
				excel.ScriviCellaTesto("G20", @"RF" + c.Conto.NumeroDocumento.ToString() + @"Y" + c.Conto.DataDocumento.Year.ToString());
				int riga = 26;
				excel.ScriviCella("A" + riga.ToString(), c.Conto.Intestazione);
				// DataArrivo.Value throws if the bill has no arrival date.
				excel.ScriviCella("B" + riga.ToString(), c.Conto.DataArrivo.Value.ToShortDateString());
				excel.FormatoNumeroricoCella("B" + riga.ToString(), "MM/dd/yyyy");
				excel.ScriviCella("D" + riga.ToString(), c.Conto.Voucher);

				decimal imp = 0;
				decimal imposta = 0;
				// Taxable amount and tax are summed across all VAT lines. Row 26 is the bill line
				// and row 27 repeats the same figures as bridator totals.
				foreach (Cassaiva i in c.Conto.ListaIva)
				{
					imp += i.Imponibile;
					imposta += i.Imposta.ToDecimal();
				}
				// For example, VAT lines of 100 with tax 10 and 50 with tax 11 give F = 150 and G
				// = 21.
				excel.ScriviCella("F" + riga.ToString(), imp);
				excel.ScriviCella("G" + riga.ToString(), imposta);
				excel.ScriviCella("H" + riga.ToString(), c.Conto.TotaleDocumento);

				riga = 27;
				excel.ScriviCella("F" + riga.ToString(), imp);
				excel.ScriviCella("G" + riga.ToString(), imposta);
				excel.ScriviCella("H" + riga.ToString(), c.Conto.TotaleDocumento);
				excel.ScriviCella("F29", c.Conto.TotaleDocumento);

				string immagine = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\LogoJet2.png";
				if (File.Exists(immagine))
				{
					// The four numbers are passed to AggiungiImmagine as given, to place the logo
					// on the sheet.
					excel.AggiungiImmagine(immagine, 352f, 29f, 375f, 92f);
				}

				excel.Save();
				// The PDF gets the same base name and folder as the xlsx. The workbook is closed
				// before the next bill starts.
				excel.SaveAsPdf(path + @"\" + nomefile);
				excel.Close();
			}
			Mouse.OverrideCursor = precedente;
			MessageBox.Show("Generazione terminata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
		}
	}
}
