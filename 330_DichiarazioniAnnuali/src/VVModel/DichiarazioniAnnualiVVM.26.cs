/*
 * Writes the per-recipient detail records of the annual withholding certification into a telematic
 * output file, one record for each detail row of each selected header. FileTelematicoCULD2019
 * loads headers, detail rows and notes for the company and AnnoRedditi from provider, then walks
 * the headers in ascending Progressivo order. For each selected header it first has
 * FileTelematicoCURigoD2018 emit the D record, then, unless the correction type rules it out,
 * fills the DB, DC, DF and DN sections of each row through infofloppy and passes the row to
 * scrivirecord. The class fields rigoattuale and progressivoattuale hold the row being assembled
 * and are cleared once it is written. The optional idld list filters the headers and, together
 * with TipoRettificaCU.Codice, decides whether the Entratel progressive is passed on and whether
 * detail rows are written at all.
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Text;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Modulo = DichiarazioniAnnuali.Model.Modulo;
using System.Runtime.Serialization.Formatters.Binary;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using DataTable = System.Data.DataTable;
using Path = System.IO.Path;
using Newtonsoft.Json;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM
	{
		/// <summary>
		/// Takes the company, the open output stream, the substitute's signature date and an
		/// optional list of selected certifications. When idld is null every header of the company
		/// is processed; when it is given, only headers whose Id matches an IdTestata in it are.
		/// datafirmasostituto is not read here, only passed through to FileTelematicoCURigoD2018
		/// for each D record. Nothing is returned; the only direct write to file770 in this method
		/// is the scrivirecord call for each detail row, and progress is reported by updating
		/// StringaStampa.
		/// </summary>
		private void FileTelematicoCULD2019(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idld)
		{
			ObservableCollection<Ldtestata770> testata = new ObservableCollection<Ldtestata770>();
			ObservableCollection<Lddettaglio770> detcu = new ObservableCollection<Lddettaglio770>();
			ObservableCollection<Annotazioni770> annot = new ObservableCollection<Annotazioni770>();
			// GetDatiStampa fills the three collections through out parameters, so the empty
			// collections created just above are replaced by whatever it returns; the two null
			// arguments are passed as they stand. Detail rows in detcu and notes in annot are tied
			// to their header in testata by IdTestata, which is how every later filter finds them.
			provider.GetDatiStampa(azienda, null, null, AnnoRedditi, out testata, out detcu, out annot);
			PercipienteStampa perc = null;
			// Company data for the print layout is read once per call and passed unchanged to
			// FileTelematicoCURigoD2018 for every header.
			var aziendastampa = provider.GetDatiAnagraficiAzienda(azienda.Id, AnnoRedditi);
			// Collects the distinct IdEstinto values of all headers; headers without one add a
			// single null to the set.
			var idsostituito = new ObservableCollection<int?>(testata.Select(x => x.IdEstinto).Distinct());
			// Sorting by Progressivo fixes the order of the records in the file. With headers
			// numbered 3, 1 and 2, the D record and detail rows of header 1 come first, then those
			// of 2, then those of 3. Each header's detail rows follow its own D record before the
			// next header begins.
			foreach (var progressivo in testata.OrderBy(x => x.Progressivo))
			{
				// The filter keeps a header when no selection is given, or when idld holds an
				// entry with the same Id. For example, with idld listing IdTestata 10 and 12, a
				// header with Id 11 is skipped entirely: no personal data lookup, no D record and
				// no detail rows.
				if (idld == null || idld.FirstOrDefault(x => x.IdTestata == progressivo.Id) != null)
				{
					// pf keeps the header's progressive for the many infofloppy calls below. It is
					// the same value as progressivo.Progressivo, which is passed separately to
					// FileTelematicoCURigoD2018 and intestarigocu.
					var pf = progressivo.Progressivo;
					// Personal data of the recipient is looked up for each header by IdAnagrafica
					// and AnnoRedditi, then handed to FileTelematicoCURigoD2018. The result
					// replaces the previous header's value in perc.
					perc = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, AnnoRedditi);
					// Only updates the progress message. It reads perc.RagionprineVane, so the
					// personal data lookup must return an object here.
					StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + perc.RagionprineVane;
					// The Entratel progressive of the matching entry is passed on only when there
					// is a selection list and the correction code is not "R". Traced: idld null
					// gives no progressive plus detail rows; code "R" gives no progressive plus
					// detail rows; code "A" gives the progressive and no detail rows; any other
					// code gives the progressive plus detail rows.
					if (idld != null && TipoRettificaCU.Codice != "R")
					{
						// This lookup cannot miss. The outer condition admitted this header only
						// because idld held an entry with the same IdTestata, so idldrettificato
						// is not null here. When idld holds several entries for one IdTestata, the
						// first one supplies ProgressivoEntratel.
						var idldrettificato = idld.FirstOrDefault(x => x.IdTestata == progressivo.Id);
						FileTelematicoCURigoD2018(azienda, perc, progressivo, null, aziendastampa, progressivo.Progressivo, datafirmasostituto, idldrettificato.ProgressivoEntratel);
					}
					else
					{
						// The same call without the last argument, used when there is no selection
						// list or when the correction code is "R".
						FileTelematicoCURigoD2018(azienda, perc, progressivo, null, aziendastampa, progressivo.Progressivo, datafirmasostituto);
					}
					// Detail rows are skipped only for code "A" combined with a selection list;
					// with idld null they are written whatever TipoRettificaCU holds. When idld is
					// null, neither this test nor the one above reads TipoRettificaCU, because the
					// null check comes first and short-circuits.
					if (idld == null || TipoRettificaCU.Codice != "A")
					{
						// Only the detail rows of the current header are taken, in ascending Rigo
						// order, so a recipient's rows follow bridator D record in sequence.
						foreach (var c1 in detcu.Where(x => x.IdTestata == progressivo.Id).OrderBy(x => x.Rigo))
						{
							// Starts a new detail record. intestarigocu receives the literal "G",
							// the company tax code, the row number c1.Rigo and the header
							// progressive (the same value as pf), in that order, before any field
							// of the row is added.
							string tcarattere = "G";
							var aaidfisc = azienda.CodiceFiscale;
							var aaggg = c1.Rigo;
							var aaareaaa = progressivo.Progressivo;
							intestarigocu(tcarattere, aaidfisc, aaggg, aaareaaa);
							// rigoattuale and progressivoattuale are class fields set here for the
							// row being built and cleared to null right after scrivirecord, so
							// they are non-null only while one detail row is in progress.
							rigoattuale = c1.Rigo;
							progressivoattuale = progressivo.Progressivo;
							// rigoCU stays 1 for every field of the DB, DC and DF sections. The
							// number that tells rows apart is c1.Rigo, given to intestarigocu
							// above. Only the dependant rows further down put other values, 601 to
							// 610, in this position.
							var rigoCU = 1;
							// 732 : redditi
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 1, "VP", c1.RedditiDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 2, "VP", c1.RedditiDetrazioniTempoDeterminato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 3, "VP", c1.RedditiPensione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 4, "VP", c1.RedditiAssimilati);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 5, "VP", c1.AssegniConiuge);
							// The two day counts use "N3", the two employment dates that follow
							// use "DT", and field 10 is a flag under "CB". The format code travels
							// with each value to infofloppy.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 6, "N3", c1.GiorniDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 7, "N3", c1.GiorniPensione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 8, "DT", c1.DataInizioRapportoLavoro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 9, "DT", c1.DataFineRapportoLavoro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 10, "CB", c1.swInForza3112);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 11, "N1", c1.swPeriodiParticolari);
							// 732 : ritenute
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 21, "VP", c1.RitenuteIrpef);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 22, "VP", c1.AddizionaleRegionale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 23, "VP", c1.AddizionaleRegionaleAnnoPrecedente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 24, "VP", c1.AddizionaleRegionaleRapportiCessati);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 25, "VP", c1.AddizionaleComunaleSaldoAnnoPrecedente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 26, "VP", c1.AddizionaleComunaleAcconto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 27, "VP", c1.AddizionaleComunaleSaldo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 28, "VP", c1.AddizionaleComunaleRapportiCessati);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 29, "VP", c1.AddizionaleComunaleAccontoAnnoSuccessivo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 30, "VP", c1.RitenuteIrpefSospese);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 31, "VP", c1.AddizionaleRegionaleSospesa);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 32, "VP", c1.AddizionaleRegionaleSospesaPerTrattenute);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 33, "VP", c1.AddizionaleComunaleSospesaAcconto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 34, "VP", c1.AddizionaleComunaleSospesaSaldo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 35, "VP", c1.AddizionaleComunaleSospesaTratSaldo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 36, "VP", c1.AddizionaleComunaleSospesaTratAcconto);
							// 732 : dati relativi alla dichiarazione
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 51, "AN", c1.AssistenzaFiscaleEsitoConguagli);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 52, "CB", c1.AssistenzaFiscaleswDiretta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 53, "CB", c1.AssistenzaFiscaleVedereIstruzioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 54, "NP", c1.Integrativo730);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 55, "NP", c1.sw730Rettificativo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 61, "VP", c1.SaldoIrpefAPDichImpostaTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 62, "VP", c1.SaldoIrpefAPDichImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 63, "VP", c1.SaldoIrpefAPDichNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 64, "VP", c1.SaldoIrpefAPDichNonRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 71, "VP", c1.AddRegionaleAPDichImportoTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 72, "VP", c1.AddRegionaleAPDichImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 73, "VP", c1.AddRegionaleAPDichNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 74, "VP", c1.AddRegionaleAPDichNonRimborsato);
							// The region code at 75 goes out with "N2" and the municipal code at
							// 85 with "AN", unlike the amounts around them.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 75, "N2", c1.AddRegionaleAPDichCodiceRegione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 81, "VP", c1.SaldoAddComunAPDichImpostaTrattenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 82, "VP", c1.SaldoAddComunAPDichImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 83, "VP", c1.SaldoAddComunAPDichNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 84, "VP", c1.SaldoAddComunAPDichNonRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 85, "AN", c1.SaldoAddComunAPDichCodiceComune);
							// 732 : cedolare secca
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 91, "VP", c1.CedolareDichiaranteImportoTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 92, "VP", c1.CedolareDichiaranteImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 93, "VP", c1.CedolareSeccaDichNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 94, "VP", c1.CedolareSeccaDichNonRimborsato);
							// 732 : tassazione separata
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 101, "VP", c1.ImpSostPremiProdDichImportoTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 102, "VP", c1.ImpostaSostPremiDichNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 111, "VP", c1.AccontoTassSepDichImpostaTrattenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 112, "VP", c1.AccontoTassSeparataDichNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 121, "VP", c1.PrimoAccontoIrpef);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 122, "VP", c1.SecondoAccontoIrpef);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 123, "CB", c1.swMinorAccontoIrpefDichiarante);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 124, "VP", c1.AccontoAddizComDichImpostaTrattenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 125, "AN", c1.AccontoAddizComDichCodiceComune);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 126, "VP", c1.CedolareSeccaPrimaRataAcconto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 127, "VP", c1.CedolareSeccaSecondaRataAcconto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 128, "CB", c1.swMinorAccontoCedolareDichiarante);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 131, "VP", c1.AccontiSospesi);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 132, "VP", c1.AccontoAddizionaleComunaleSospeso);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 133, "VP", c1.CedolareSeccaAccontiSospesi);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 141, "VP", c1.InteressiRateazioneErario);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 142, "VP", c1.InteressiRateazioneRegione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 143, "VP", c1.InteressiRateazioneComune);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 151, "VP", c1.InteressiRettificaErario);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 152, "VP", c1.InteressiRettificaRegione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 153, "VP", c1.InteressiRettificaComune);
							// 732 : assistenza fiscale
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 161, "VP", c1.AssistenzaFiscaleSospesaSaldo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 162, "VP", c1.AssistenzaFiscaleSospesaRegionale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 163, "VP", c1.AssistenzaFiscaleSospesaComunale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 164, "VP", c1.AssistenzaFiscaleSospesaTassazioneSep);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 165, "VP", c1.AssistenzaFiscaleSospesaImpSost);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 166, "VP", c1.AssistenzaFiscaleSospesaCedolareLocaz);
							// 732 : dati del coniuge
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 261, "VP", c1.SaldoIrpefAPConiugeImpostaTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 262, "VP", c1.SaldoIrpefAPConiugeImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 263, "VP", c1.SaldoIrpefAPConiugeNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 264, "VP", c1.SaldoIrpefAPConiugeNonRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 271, "VP", c1.AddRegionaleAPConiugeImpostaTrattenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 272, "VP", c1.AddRegionaleAPConiugeImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 273, "VP", c1.AddRegionaleAPConiugeNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 274, "VP", c1.AddRegionaleAPConiugeNonRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 275, "N2", c1.AddRegionaleAPConiugeCodiceRegione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 281, "VP", c1.SaldoAddComunAPConiugeImportoTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 282, "VP", c1.SaldoAddComunAPConiugeImportoRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 283, "VP", c1.SaldoAddComunAPConiugeNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 284, "VP", c1.SaldoAddComunAPConiugeNonRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 285, "AN", c1.SaldoAddComunAPConiugeCodiceComune);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 291, "VP", c1.CedolareConiugeImpostaTrat);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 292, "VP", c1.CedolareSeccaConiugeImpRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 293, "VP", c1.CedolareSeccaConiugeNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 294, "VP", c1.CedolareSeccaConiugeNonRimborsato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 301, "VP", c1.ImpSostPremiProdConiugeImportoTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 302, "VP", c1.ImpostaSostPremiConiugeNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 311, "VP", c1.AccontoTassSepConiugeImpostaTrattenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 312, "VP", c1.AccontoTassSeparataConiugeNonTrattenuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 321, "VP", c1.PrimoAccontoIrpefConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 322, "VP", c1.SecondoAccontoIrpefConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 323, "CB", c1.swMinorAccontoIrpefConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 324, "VP", c1.AccontoAddizComConiugeImpostaTrattenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 325, "AN", c1.AccontoAddizComConiugeCodiceComune);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 326, "VP", c1.CedolareSeccaPrimaRataAccontoConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 327, "VP", c1.CedolareSeccaSecondaRataAccontoConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 328, "CB", c1.swMinorAccontoCedolareConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 331, "VP", c1.AccontiSospesiConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 332, "VP", c1.AccontoAddizionaleComunaleSospesoConiuge);
							// 732 : detrazioni e deduzioni
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 333, "VP", c1.CedolareSeccaAccontiSospesiConiuge);
							// Codes and amounts alternate in six pairs. Odd numbers carry a code
							// and even ones the amount, from 341 and 342 for the first charge
							// through 351 and 352 for the sixth.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 341, "NP", c1.CodiceOnere1);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 342, "VP", c1.ImportoOnere1);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 343, "NP", c1.CodiceOnere2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 344, "VP", c1.ImportoOnere2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 345, "NP", c1.CodiceOnere3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 346, "VP", c1.ImportoOnere3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 347, "NP", c1.CodiceOnere4);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 348, "VP", c1.ImportoOnere4);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 349, "NP", c1.CodiceOnere5);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 350, "VP", c1.ImportoOnere5);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 351, "NP", c1.CodiceOnere6);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 352, "VP", c1.ImportoOnere6);
							// Totals, detractions and credits run from 361 to 380 without gaps.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 361, "VP", c1.ImpostaLorda);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 362, "VP", c1.DetrazioniFamiliari);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 363, "VP", c1.DetrazioniFamiglieNumerose);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 364, "VP", c1.CreditoFamiglieNumerose);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 365, "VP", c1.CreditoFamiglieNumeroseNonRiconosciuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 366, "VP", c1.CreditoFamiglieNumeroseRecuperato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 367, "VP", c1.DetrazioniLavoroDipendente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 368, "VP", c1.DetrazioniOneri);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 369, "VP", c1.DetrazioniCanoniLocazione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 370, "VP", c1.CreditoPerCanoni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 371, "VP", c1.CreditoPerCanoniNonRiconosciuto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 372, "VP", c1.CreditoPerCanoniRecuperato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 373, "VP", c1.TotaleDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 374, "VP", c1.CreditoImpostaEstero);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 375, "N3", c1.CodiceEstero);
							// Year values such as AnnoRedditoEstero use "DA". The same code recurs
							// for years in the stock option, separate taxation and DF sections.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 376, "DA", c1.AnnoRedditoEstero);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 377, "VP", c1.RedditoEstero);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 378, "VP", c1.ImpostaEstero);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 379, "VP", c1.CreditoApeUtilizzato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 380, "VP", c1.CreditoApeRimborsato);
							// 732 : bonus IRPEF
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 391, "N1", c1.CodiceBonus);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 392, "VP", c1.BonusErogato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 393, "VP", c1.BonusNonErogato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 394, "VP", c1.BonusRecuperato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 395, "N1", c1.CodiceBonusAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 396, "VP", c1.BonusErogatoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 397, "VP", c1.BonusNonErogatoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 398, "VP", c1.BonusRecuperatoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 399, "CF", c1.CodiceFiscaleBonusAltro);
							// 732 : contributi e premi assicurativi
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 411, "NP", c1.PrevidenzaComplementare);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 412, "VP", c1.ContibutiPrevCompEsclPunti1e2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 413, "VP", c1.ContibutiPrevCompNonEsclPunti1e2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 415, "DT", c1.DataIscrizioneFondo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 416, "VP", c1.ContibutiPrevCompPrimaOccupazAnno);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 417, "VP", c1.ContibutiPrevCompEccedenti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 418, "VP", c1.ContibutiPrevCompPrimaOccupazTotale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 419, "VP", c1.Differenziale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 420, "NP", c1.AnniResidui);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 421, "VP", c1.PrevCompFamiliariACarico);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 422, "VP", c1.PrevCompFamiliariACaricoDedotti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 423, "VP", c1.PrevCompFamiliariACaricoNonDedotti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 424, "CF", c1.CodiceFiscFamiliareACarico);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 425, "CF", c1.PrevidenzaCompCodiceFiscale1);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 426, "CF", c1.PrevidenzaCompCodiceFiscale2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 427, "CF", c1.PrevidenzaCompCodiceFiscale3);
							// Deductible charges appear as three code and amount pairs from 432 to
							// 437, between the totals at 431 and 440.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 431, "VP", c1.TotaleOneriEsclusiPunti1e2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 432, "NP", c1.CodiceOnereDeducibile1);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 433, "VP", c1.ImportoOnereDeducibile1);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 434, "NP", c1.CodiceOnereDeducibile2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 435, "VP", c1.ImportoOnereDeducibile2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 436, "NP", c1.CodiceOnereDeducibile3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 437, "VP", c1.ImportoOnereDeducibile3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 438, "VP", c1.OneriDeducibiliSommeRestituite);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 439, "VP", c1.OneriDeducibiliResiduoAnnoPrecedente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 440, "VP", c1.TotaleOneriNoEsclusiPunti1e2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 441, "NP", c1.ContributiEntiAssistenzialiDedotti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 442, "VP", c1.ContributiEntiAssistenzialiNonDedotti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 443, "CF", c1.CodiceFiscaleEnti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 444, "CB", c1.AssicurazioniSanitarie);
							// 732 : campioni
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 455, "VP", c1.ContrTrattPensFrontalieri);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 456, "VP", c1.RedditiFrontalieriTD);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 457, "VP", c1.CampioneLavoroDipendente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 458, "VP", c1.CampioneLavoroDipendenteTD);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 459, "VP", c1.CampionePensione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 460, "VP", c1.CampionePensioneOrfani);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 461, "VP", c1.PensioneOrfani);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 462, "N3", c1.GiorniMarittimi);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 463, "VP", c1.AltriRedditi);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 464, "VP", c1.AbitazionePrincipale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 465, "N3", c1.PeriodoPensione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 466, "NP", c1.RedditiEsentiCodice);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 467, "VP", c1.RedditiEsenti);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 468, "NP", c1.RedditiEsentiCodice2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 469, "VP", c1.RedditiEsenti2);
							// 732 : dati relativi alle stock options
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 470, "DA", c1.AnnoBonusStockOption);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 471, "NP", c1.EccedenzaBonusStockOption);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 472, "NP", c1.RitenuteBonusStockOption);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 473, "VP", c1.IrpefPost2802AnnoPrec);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 474, "VP", c1.IrpefPost2802);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 475, "VP", c1.IrpefDaVersare);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 476, "CB", c1.ApplicazioneMaggioreRitenuta);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 477, "AN", c1.CasiParticolari);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 478, "VP", c1.AltriDatiQuotaTFR);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 479, "VP", c1.ErogazioneNatura);
							// 732 : dati relativi all'impostasostitutiva
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 481, "VP", c1.TitoloImpostaTotaleRedditi);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 482, "VP", c1.TitoloImpostaTotaleRitenute);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 483, "VP", c1.TitoloImpostaTotaleIrpefSospesa);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 484, "NP", c1.TitoloImpostaCausale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 485, "VP", c1.TitoloImpostaRedditiAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 486, "AN", c1.TitoloImpostaTitolo);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 487, "VP", c1.TitoloImpostaRitenuteAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 488, "VP", c1.TitoloImpostaRitenuteSospeseAltro);
							// The string identifiers "A89" and "B89" are passed where number 489
							// would sit, between 488 and 490, for the years and months of
							// participation. infofloppy is called with either a numeric or a
							// string field identifier, and the same pattern recurs as "A07", "A13"
							// and the DF pairs.
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, "A89", "VP", c1.TitoloImpostaAnniPartecipazione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, "B89", "VP", c1.TitoloImpostaMesiPartecipazione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 490, "PC", c1.TitoloImpostaAliquota);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 491, "VP", c1.TitoloImpostaAnticReintegrate);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 492, "N3", c1.TitoloImpostaGiorni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 493, "DT", c1.TitoloImpostaInizio);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 494, "DT", c1.TitoloImpostaFine);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 495, "CF", c1.TitoloImpostaCodiceFiscale);
							// 732 : dati relativi a LSU e LPU
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 496, "VP", c1.LSUQuotaEsente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 497, "VP", c1.LSUQuotaImponibile);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 498, "VP", c1.LSURitenuteIrpef);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 499, "VP", c1.LSUAddizionaleRegionale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 500, "VP", c1.LSUIrpefSospesa);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 501, "VP", c1.LSUAddizionaleRegionaleSospesa);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 511, "VP", c1.TassSeparataCompensiDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 512, "VP", c1.TassSeparataCompensiNoDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 513, "VP", c1.TassSeparataRitenute);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 514, "VP", c1.TassSeparataRitenuteSospese);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 515, "DA", c1.TassSeparataAnnoSuccessione);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 516, "VP", c1.TassSeparataCompensiAltroDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 517, "VP", c1.TassSeparataCompensiAltroNoDetrazioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 518, "VP", c1.TassSeparataRitentuteAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 519, "VP", c1.TassSeparataRitentuteAltroSospese);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 520, "VP", c1.TassSeparataDetrazioniAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 521, "VP", c1.TassSeparataPeriodoImpostaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 522, "VP", c1.TassSeparataCodiceFiscaleAltro);
							// 732 : dati relativi alle certificazioni di altri sostituti
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 531, "VP", c1.RedditoCompresoPunto1);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 532, "VP", c1.RedditoCompresoPunto2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 533, "VP", c1.RedditoCompresoPunto3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 534, "VP", c1.RedditoCompresoPunto4);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 535, "VP", c1.RedditoCompresoPunto5);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 536, "CF", c1.CodiceFiscaleAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 537, "N1", c1.TipoPassaggio);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 538, "VP", c1.RedditoConguagliato);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 539, "VP", c1.RedditoConguagliato2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 540, "VP", c1.RedditoConguagliato3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 541, "VP", c1.RedditoConguagliato4);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 542, "VP", c1.RedditoConguagliato5);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 543, "VP", c1.RitenuteAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 544, "VP", c1.AddizionaleRegionaleAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 545, "VP", c1.AddizionaleComunaleAccontoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 546, "VP", c1.AddizionaleComunaleSaldoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 547, "VP", c1.RitenuteSospeseAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 548, "VP", c1.AddizionaleRegionaleSospesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 549, "VP", c1.AddizionaleComunaleAccontoSospesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 550, "VP", c1.AddizionaleComunaleSospesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 551, "VP", c1.RedditiEsentiCodice1Altro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 552, "VP", c1.RedditiEsentiAmmontare1Altro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 553, "VP", c1.RedditiEsentiCodice2Altro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 554, "VP", c1.RedditiEsentiAmmontare2Altro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 561, "VP", c1.LSUQuotaEsenteAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 562, "VP", c1.LSUQuotaImponibileAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 563, "VP", c1.LSURitenuteIrpefAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 564, "VP", c1.LSUAddizionaleRegionaleAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 565, "VP", c1.LSUIrpefSospesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 566, "VP", c1.LSUAddizionaleRegionaleSospesaAltro);
							//----- inizio impostasostitutiva
							// 732 : dati relativi all'impostasostitutiva
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 571, "N1", c1.PremiCodice);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 572, "VP", c1.PremiAssoggettati);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 573, "VP", c1.PremiBenefit);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 574, "VP", c1.PremiBenefitPensioneComp);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 575, "VP", c1.PremiBenefitAssistenzaSanitaria);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 576, "VP", c1.ImpostaSostitutiva);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 577, "VP", c1.ImpostaSostitutivaSospesa);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 578, "VP", c1.PremiTassazioneOrdinaria);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 579, "VP", c1.PremiBenefitArticolo51);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 580, "VP", c1.PremiBenefitNatura);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 581, "N1", c1.PremiCodice2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 582, "VP", c1.PremiAssoggettati2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 583, "VP", c1.PremiBenefit2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 584, "VP", c1.PremiBenefitPensioneComp2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 585, "VP", c1.PremiBenefitAssistenzaSanitaria2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 586, "VP", c1.ImpostaSostitutiva2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 587, "VP", c1.ImpostaSostitutivaSospesa2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 588, "VP", c1.PremiTassazioneOrdinaria2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 589, "VP", c1.PremiBenefit2Articolo51);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 590, "VP", c1.PremiBenefit2Natura);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 591, "VP", c1.DaSostitutivaAOrdinariaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 592, "VP", c1.DaOrdinariaASostitutivaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 595, "CF", c1.PremiCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 596, "N1", c1.PremiCodiceAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 597, "VP", c1.PremiAssoggettatiAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 598, "VP", c1.PremiBenefitAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 599, "VP", c1.ImpostaSostitutivaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 600, "VP", c1.ImpostaSostitutivaSospesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 601, "VP", c1.PremiTassazioneOrdinariaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 602, "VP", c1.PremiBenefitArticolo51Altro);
							// 732 : dati relativi ad operazioni straordinarie
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 611, "CF", c1.OperazioniStraordinarieCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 612, "CB", c1.OperazioniStraordinarieVedereIstruzioni);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 613, "CB", c1.OperazioniStraordinarieNonContinuativo);
							// 732 : dati relativi ai familiari a carico
							infofloppy("DB", azienda.CodiceFiscale, pf, 601, 1, "CB", c1.FamiliariswConiuge);
							infofloppy("DB", azienda.CodiceFiscale, pf, 601, 4, "CF", c1.FamiliariConiugeCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, pf, 601, 5, "N2", c1.FamiliariConiugeMesiCarico);
							// The type letter for the first child is written only when one of bridator
							// two flags is true. "D" (disabled) takes precedence over "F". If both
							// flags are false or null, field 1 is left out entirely.
							if (c1.FamiliariswPrimoFiglio == true || c1.FamiliariswPrimoFiglioDisabile == true)
							{
								string vdisabile = c1.FamiliariswPrimoFiglioDisabile == true ? "D" : "F";
								infofloppy("DB", azienda.CodiceFiscale, pf, 602, 1, "AN", vdisabile);
							}
							// Fields 4 to 8 of row 602 are passed even when no type letter was
							// written above. The first child's tax code, months and percentages
							// therefore go out whether or not either flag is set.
							infofloppy("DB", azienda.CodiceFiscale, pf, 602, 4, "CF", c1.FamiliariPrimoFiglioCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, pf, 602, 5, "N2", c1.FamiliariPrimoFiglioMesiCarico);
							infofloppy("DB", azienda.CodiceFiscale, pf, 602, 6, "N2", c1.FamiliariPrimoFiglioswMinore3anni);
							// "A07" stands where field 7 would be. The same identifier is used for
							// row 603 and for rows 604 to 609.
							infofloppy("DB", azienda.CodiceFiscale, pf, 602, "A07", "PC", c1.FamiliariPrimoFiglioPercDetrazione);
							infofloppy("DB", azienda.CodiceFiscale, pf, 602, 8, "CB", c1.FamiliariPrimoFiglioPercDetraAlternativa);
							// The type letter for row 603 is chosen by overwriting: it starts at
							// "F", becomes "A" when the other-relative flag is true, then "D" when
							// the disabled flag is true. So "D" beats "A", which beats "F"; with
							// both other-relative and disabled set, the letter is "D". If none of
							// the three flags is true, field 1 is left out.
							if (c1.FamiliariAltroswFiglio == true || c1.FamiliariAltroswAltroFamiliare == true || c1.FamiliariAltroswDisabile == true)
							{
								var vfamiliari = "F";
								if (c1.FamiliariAltroswAltroFamiliare == true) vfamiliari = "A";
								if (c1.FamiliariAltroswDisabile == true) vfamiliari = "D";
								infofloppy("DB", azienda.CodiceFiscale, pf, 603, 1, "AN", vfamiliari);
							}
							infofloppy("DB", azienda.CodiceFiscale, pf, 603, 4, "CF", c1.FamiliariAltroCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, pf, 603, 5, "N2", c1.FamiliariAltroMesiCarico);
							infofloppy("DB", azienda.CodiceFiscale, pf, 603, 6, "N2", c1.FamiliariAltroswMinore3Anni);
							infofloppy("DB", azienda.CodiceFiscale, pf, 603, "A07", "PC", c1.FamiliariAltroPercDetrazione);
							infofloppy("DB", azienda.CodiceFiscale, pf, 603, 8, "CB", c1.FamiliariAltroPercDetraAlternativa);
							// i runs from 4 to 9, giving rows 604 to 609 from properties named
							// with the same suffix, for example FamiliariAltroCodiceFiscale7 for
							// row 607. Lddettaglio770 must expose every such property for 4 to 9:
							// GetProperty returns null for a missing name, and the GetValue call
							// that follows then throws.
							for (int i = 4; i < 10; i++)
							{
								// The three flags are read by reflection and cast with as bool?,
								// so a value that is null or not a bool counts as not set.
								if (c1.GetType().GetProperty("FamiliariAltroswFiglio" + i.ToString()).GetValue(c1) as bool? == true ||
									c1.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(c1) as bool? == true ||
									c1.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(c1) as bool? == true)
								{
									// Same precedence as row 603: "D" over "A" over "F".
									var vfamiliari = "F";
									if (c1.GetType().GetProperty("FamiliariAltroswAltroFamiliare" + i.ToString()).GetValue(c1) as bool? == true) vfamiliari = "A";
									if (c1.GetType().GetProperty("FamiliariAltroswDisabile" + i.ToString()).GetValue(c1) as bool? == true) vfamiliari = "D";
									// 600 + i gives the row: i = 4 writes row 604 and i = 9 writes
									// row 609.
									infofloppy("DB", azienda.CodiceFiscale, pf, 600 + i, 1, "AN", vfamiliari);
								}
								// As for row 603, fields 4 to 8 are passed for each of these rows
								// even when field 1 was not written. The casts with as give null
								// when a property's value has another type.
								infofloppy("DB", azienda.CodiceFiscale, pf, 600 + i, 4, "CF",
									c1.GetType().GetProperty("FamiliariAltroCodiceFiscale" + i.ToString()).GetValue(c1) as string);
								infofloppy("DB", azienda.CodiceFiscale, pf, 600 + i, 5, "N2",
									c1.GetType().GetProperty("FamiliariAltroMesiCarico" + i.ToString()).GetValue(c1) as int?);
								infofloppy("DB", azienda.CodiceFiscale, pf, 600 + i, 6, "N2",
									c1.GetType().GetProperty("FamiliariAltroswMinore3Anni" + i.ToString()).GetValue(c1) as int?);
								infofloppy("DB", azienda.CodiceFiscale, pf, 600 + i, "A07", "PC",
									c1.GetType().GetProperty("FamiliariAltroPercDetrazione" + i.ToString()).GetValue(c1) as decimal?);
								infofloppy("DB", azienda.CodiceFiscale, pf, 600 + i, 8, "CB",
									c1.GetType().GetProperty("FamiliariAltroPercDetraAlternativa" + i.ToString()).GetValue(c1) as bool?);

							}

							// ultimo gruppo di detrazioni familiari
							infofloppy("DB", azienda.CodiceFiscale, pf, 610, 1, "PC", c1.FamiiliariPercentualeFamiglieNumerose);
							// 732 : spese per interventi su beni e servizi
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 701, "NP", c1.RimborsiBeniAnno);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 702, "NP", c1.RimborsiBeniCodiceDetraibile);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 703, "NP", c1.RimborsiBeniCodiceDeducibile);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 704, "VP", c1.RimborsiBeniImporto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 705, "CF", c1.RimborsiBeniCodiceFiscale);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 706, "CB", c1.RimborsiBeniswDipendente);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 707, "CF", c1.RimborsiBeniCodiceFiscaleAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 708, "CF", c1.RimborsiBeniAnnoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 709, "NP", c1.RimborsiBeniCodiceDetraibileAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 710, "NP", c1.RimborsiBeniCodiceDeducibileAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 711, "VP", c1.RimborsiBeniImportoAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 712, "CF", c1.RimborsiBeniCodiceFiscaleSpesaAltro);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 713, "CB", c1.RimborsiBeniswDipendenteAltro);
							// 732 : dati relativi a particolari tipologie di contribuenti
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 741, "NP", c1.ParticolariTipologieCodice);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 742, "VP", c1.ParticolariTipologieImporto);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 743, "NP", c1.ParticolariTipologieCodice2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 744, "VP", c1.ParticolariTipologieImporto2);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 745, "NP", c1.ParticolariTipologieCodice3);
							infofloppy("DB", azienda.CodiceFiscale, pf, rigoCU, 746, "VP", c1.ParticolariTipologieImporto3);
							/* ---------------------------------------------------------------------------------------------------------------------- */
							/* INIZIO PARTE DC - DATI PREVIDENZIALI ED ASSISTENZIALI */
							/* ---------------------------------------------------------------------------------------------------------------------- */
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 1, "N10", c1.DatiPrevidenzialiMatricolaAzienda);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 2, "CB", c1.DatiPrevidenzialiswINPS);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 3, "CB", c1.DatiPrevidenzialiswAltroEnte);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 4, "VP", c1.DatiPrevidenzialiImponibilePrevidenziale);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 5, "VP", c1.DatiPrevidenzialiImponibileIVS);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 6, "VP", c1.DatiPrevidenzialiContributiTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 7, "CB", c1.DatiPrevidenzialiswTuttiMesiEMENS);
							// Builds a 12-character month mask from the properties ...01 to ...12.
							// Each month gets '1' when bridator flag is true and '0' when it is false
							// or null. For example, only January and March set gives
							// "101000000000". add becomes true as soon as any month has a value,
							// even false.
							bool add = false;
							// add and ss2 are reused for five month masks in this section. Each
							// later mask starts with a new builder and with add reset to false.
							var ss2 = new StringBuilder();
							for (var xx = 1; xx < 13; xx++)
							{
								// xx.ToString("00") pads the month to two digits, so the names
								// read DatiPrevidenzialiswUniemens01 to
								// DatiPrevidenzialiswUniemens12. A missing name makes GetValue
								// throw, as in the dependant loop.
								bool? sw = c1.GetType().GetProperty("DatiPrevidenzialiswUniemens" + xx.ToString("00")).GetValue(c1) as bool?;
								if (sw.HasValue) add = true;
								if (sw == true) ss2.Append("1"); else ss2.Append("0");
							}

							// Field 8 is written only when at least one month flag had a value.
							// With all twelve null, it is omitted rather than sent as twelve
							// zeros.
							if (add == true) infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 8, "CB12", ss2.ToString());
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 9, "CF", c1.INPDAPCodiceFiscaleAmministrazione);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 10, "AN", c1.INPDAPCodiceIdentificativo);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 11, "CB", c1.NoiPaDichiarante);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 12, "NP", c1.INPDAPCassaPensionistica);
							// "A13" takes the place of field 13, between 12 and 14.
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, "A13", "NP", c1.INPDAPCassaPrevidenziale);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 14, "NP", c1.INPDAPCassaCredito);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 15, "NP", c1.INPDAPCassaENPDEP);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 16, "NP", c1.INPDAPCassaENAM);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 17, "DA", c1.INPDAPAnnoRiferimento);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 18, "VP", c1.INPDAPImponibilePensionistico);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 19, "VP", c1.INPDAPContributiPensionistici);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 20, "VP", c1.INPDAPContributiPensionisticiTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 21, "VP", c1.INPDAPImponibiliiTFS);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 22, "VP", c1.INPDAPContributiTFS);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 23, "VP", c1.INPDAPContributiTFSTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 24, "VP", c1.INPDAPImponibileTFR);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 25, "VP", c1.INPDAPContributiTFR);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 26, "VP", c1.INPDAPImponibileCassaCredito);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 27, "VP", c1.INPDAPContributiCassaCredito);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 28, "VP", c1.INPDAPContributiCassaCreditoTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 29, "VP", c1.INPDAPImponibileENPDEP);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 30, "VP", c1.INPDAPContributiENPDEP);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 31, "VP", c1.INPDAPContributiENPDEPTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 32, "VP", c1.INPDAPImponibileENAM);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 33, "VP", c1.INPDAPContributiENAM);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 34, "VP", c1.INPDAPContributiENAMTrattenuti);
							// The second mask is read from INPDAPUniemens01 to INPDAPUniemens12.
							ss2 = new StringBuilder();
							add = false;
							for (var xx = 1; xx < 13; xx++)
							{
								bool? sw = c1.GetType().GetProperty("INPDAPUniemens" + xx.ToString("00")).GetValue(c1) as bool?;
								if (sw.HasValue) add = true;
								if (sw == true) ss2.Append("1"); else ss2.Append("0");
							}
							// Here add gates field 35, INPDAPUniemensTutti, while the mask itself
							// goes out as field 36 every time. With all twelve flags null, field
							// 35 is left out and field 36 is "000000000000".
							if (add == true) infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 35, "CB", c1.INPDAPUniemensTutti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 36, "CB12", ss2.ToString());
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 37, "CF", c1.INPDAPCodiceFiscaleSoggetto);
							// The third mask is read from INPDAPPeriodoDenuncia01 to
							// INPDAPPeriodoDenuncia12.
							ss2 = new StringBuilder();
							add = false;
							for (var xx = 1; xx < 13; xx++)
							{
								bool? sw = c1.GetType().GetProperty("INPDAPPeriodoDenuncia" + xx.ToString("00")).GetValue(c1) as bool?;
								if (sw.HasValue) add = true;
								if (sw == true) ss2.Append("1"); else ss2.Append("0");
							}
							// Field 38 is passed whatever add holds; with no month set it carries
							// twelve zeros.
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 38, "CB12", ss2.ToString());
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 39, "CF", c1.INPDAPCodiceFiscaleConguaglio);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 40, "VP", c1.INPDAPImponibileConguaglio);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 41, "CF", c1.CodiceFiscalePerDenuncia);
							// The fourth mask is read from PeriodiRetributiviDenuncia01 to
							// PeriodiRetributiviDenuncia12, and field 42 is likewise passed every
							// time.
							ss2 = new StringBuilder();
							add = false;
							for (var xx = 1; xx < 13; xx++)
							{
								bool? sw = c1.GetType().GetProperty("PeriodiRetributiviDenuncia" + xx.ToString("00")).GetValue(c1) as bool?;
								if (sw.HasValue) add = true;
								if (sw == true) ss2.Append("1"); else ss2.Append("0");
							}
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 42, "CB12", ss2.ToString());
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 43, "VP", c1.DatiPrevidCollaboratoriCompensi);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 44, "VP", c1.DatiPrevidCollaboratoriContributiDovuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 45, "VP", c1.DatiPrevidCollaboratoriContributiTratten);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 46, "VP", c1.DatiPrevidCollaboratoriContributiVersati);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 47, "CB", c1.DatiPrevidCollaboratoriswMesiTuttiEmens);
							// The fifth mask is read from DatiPrevidenzialiswMesiCollab01 to
							// DatiPrevidenzialiswMesiCollab12. As with the first mask, field 48 is
							// passed only when at least one month has a value.
							ss2 = new StringBuilder();
							add = false;
							for (var xx = 1; xx < 13; xx++)
							{
								bool? sw = c1.GetType().GetProperty("DatiPrevidenzialiswMesiCollab" + xx.ToString("00")).GetValue(c1) as bool?;
								if (sw.HasValue) add = true;
								if (sw == true) ss2.Append("1"); else ss2.Append("0");
							}
							if (add == true) infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 48, "CB12", ss2.ToString());
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 49, "AN", c1.DatiPrevidenzialiTipoParasubordinato);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 50, "CF", c1.DatiPrevidenzialiCodiceFiscalePPAA);
							// Fields 51 to 60 use the format codes "CN" and "VN", which appear
							// nowhere else in this method. 61 to 70 are not passed, and INAIL data
							// follows at 71.
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 51, "CN", c1.AltriEntiCodiceFiscale);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 52, "AN", c1.AltriEntiDenominazione);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 53, "AN", c1.AltriEntiCodiceAzienda);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 54, "AN", c1.AltriEntiCategoria);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 55, "VN", c1.AltriEntiImponibile);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 56, "VN", c1.AltriEntiContributiDovuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 57, "VN", c1.AltriEntiContributiTrattenuti);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 58, "VN", c1.AltriEntiContributiVersati);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 59, "CB", c1.AltriEntiswAltriContributi);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 60, "VN", c1.AltriEntiImportoAltriContributi);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 71, "AN", c1.INAILQualifica);
							// "N11" and "D4" are used only for these INAIL fields, as "N10" is
							// only for field 1 of this section.
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 72, "N11", c1.INAILPAT);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 73, "D4", c1.INAILDataInizio);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 74, "D4", c1.INAILDataIFine);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 75, "AN", c1.INAILCodiceComune);
							infofloppy("DC", azienda.CodiceFiscale, pf, rigoCU, 76, "CB", c1.INAILPersonaleViaggiante);
							/* ---------------------------------------------------------------------------------------------------------------------- */
							/* INIZIO PARTE DF - RIGO TFR */
							/* ---------------------------------------------------------------------------------------------------------------------- */
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 801, "VP", c1.TFRSommeAnno);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 802, "VP", c1.TFRAccontiAnno);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 803, "VP", c1.TFRDetrazioniAnno);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 804, "VP", c1.TFRRitenuteAnno);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 805, "VP", c1.TFRRitenuteSospeseAnno);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 806, "VP", c1.TFRRitenuteAnniPrecedenti);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 807, "VP", c1.TFRRitenuteAnniPrecedentiSospese);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 808, "PC", c1.TFRQuoteSpettanti2122);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 809, "VP", c1.TFRAccantonamentoAl2000);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 810, "VP", c1.TFRAccantonamentoDal2001);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 811, "VP", c1.TFRVersatoAlFondoAl2000);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 812, "VP", c1.TFRVersatoAlFondoDal2001);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 813, "VP", c1.TFRVersatoAlFondoDal2007);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 814, "DT", c1.TFRDataInizioRapportoLavoro);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 815, "DT", c1.TFRDataCessazioneRapportoLavoro);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 816, "VP", c1.TFRQuotaEccedente);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 817, "NP", c1.TFRGiorniSospensione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 818, "CB", c1.TFRswTempoDeterminato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 819, "CF", c1.TFRCodiceFiscaleOperazioniStraordinarie);
							// Three pairs, "A20"/"B20", "A21"/"B21" and "A22"/"B22", stand where
							// 820 to 822 would sit. Years go under the A identifier with "NP" and
							// months under the B identifier with "N2".
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A20", "NP", c1.TFRAnniCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B20", "N2", c1.TFRMesiCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A21", "NP", c1.TFRAnnoConvenzionale);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B21", "N2", c1.TFRMesiConvenzionale);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A22", "NP", c1.TFRAnniPartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B22", "N2", c1.TFRMesiPartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 823, "PC", c1.TFRPercentualePartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 824, "VP", c1.TFRIndennitaEquipollenteErogata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 825, "AN", c1.TFRTitoloIndennitaEquipollenteErogata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 826, "NP", c1.TFRIndennitaEquipollenteRata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 827, "NP", c1.TFRIndennitaEquipollenteTipoRata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 828, "VP", c1.TFRIndennitaEquipollenteAnniPrecedenti);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 829, "DA", c1.TFRIndennitaEquipollAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 830, "VP", c1.TFRAltreIndennitaErogate);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 831, "AN", c1.TFRAltreIndennitaErogateTitolo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 832, "VP", c1.TFRAltreIndennitaErogateAnniPrecedenti);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 833, "DA", c1.TFRAltreIndennitaAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 834, "CF", c1.TFRAltreIndennitaCodFiscaleSostituto);
							// The same A and B pairing covers 835 to 837 here, then 857 to 859,
							// 875 and 883 below.
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A35", "NP", c1.TFR2000IndEquipAnniCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B35", "N2", c1.TFR2000IndEquipMesiCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A36", "NP", c1.TFR2000IndEquipAnniConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B36", "N2", c1.TFR2000IndEquipMesiConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A37", "NP", c1.TFR2000IndEquipAnniPartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B37", "N2", c1.TFR2000IndEquipMesiiPartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 838, "PC", c1.TFR2000IndEquipPercentualePartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 839, "VP", c1.TFR2000IndEquipAmmontareMaturato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 840, "VP", c1.TFR2000IndEquipAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 841, "AN", c1.TFR2000IndEquipAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 842, "NP", c1.TFR2000IndEquipRata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 843, "NP", c1.TFR2000IndEquipTipoRata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 844, "VP", c1.TFR2000IndEquipAmmontareErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 845, "DA", c1.TFR2000IndEquipAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 846, "VP", c1.TFR2000IndEquipAmmontareDestinatoAFondo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 847, "PC", c1.TFR2000IndEquiPercentualeDestinatoAFondo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 848, "VP", c1.TFR2000IndEquipRiduzioniFondo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 849, "VP", c1.TFR2000AltreIndenAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 850, "AN", c1.TFR2000AltreIndenAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 851, "VP", c1.TFR2000AltreIndenAmmontErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 852, "DA", c1.TFR2000AltreIndenAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 853, "CF", c1.TFR2000AltreIndenCodFiscSostituto);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 854, "CB", c1.TFR2001DatoreLavoro);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 855, "CB", c1.TFR2001FondoTesoreria);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 856, "CF", c1.TFR2001CFDatoreLavoro);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A57", "NP", c1.TFR2001IndEquipAnniCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B57", "N2", c1.TFR2001IndEquipMesiCommisurazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A58", "NP", c1.TFR2001IndEquipAnniConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B58", "N2", c1.TFR2001IndEquipMesiiConvenzionali);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A59", "NP", c1.TFR2001IndEquipAnniPartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B59", "N2", c1.TFR2001IndEquipMesiPartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 860, "PC", c1.TFR2001IndEquipPercentualePartTime);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 861, "VP", c1.TFR2001IndEquipImportoMaturato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 862, "VP", c1.TFR2001IndEquipAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 863, "AN", c1.TFR2001IndEquipAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 864, "NP", c1.TFR2001IndEquipAmmontareErogRata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 865, "NP", c1.TFR2001IndEquipAmmontareErogTipoRata);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 866, "VP", c1.TFR2001IndEquipAmmontErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 867, "DA", c1.TFR2001IndEquipAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 868, "VP", c1.TFR2001IndEquipAmmontareDestinatoFondo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 869, "VP", c1.TFR2001AltreIndenAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 870, "AN", c1.TFR2001AltreIndenAmmontareErogatoTitoli);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 871, "VP", c1.TFR2001AltreIndenAmmontarErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 872, "DA", c1.TFR2001AltreIndenAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 873, "CF", c1.TFR2001IncentivoEsodoCodFiscSostituto);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 874, "N1", c1.FormaCapitaleNaturaIscritto);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A75", "NP", c1.FormaCapitaleAnniContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B75", "N2", c1.FormaCapitaleMesiContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 876, "VP", c1.FormaCapitaleAmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 877, "AN", c1.FormaCapitaleAmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 878, "VP", c1.FormaCapitaleAmmontareErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 879, "DA", c1.FormaCapitaleAnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 880, "CF", c1.FormaCapitaleCodiceFiscaleSostituto);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 881, "NP", c1.FormaCapitaleCasella478);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 882, "NP", c1.FormaCapitaleTFRDestinatoFondo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A83", "NP", c1.FormaCapitale2001AnniContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B83", "N2", c1.FormaCapitale2001MesiContribuzione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 884, "VP", c1.FormaCapitale2001AmmontareErogato);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 885, "AN", c1.FormaCapitale2001AmmontareErogatoTitolo);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 886, "VP", c1.FormaCapitale2001AmmontErogatoAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 887, "DA", c1.FormaCapitale2001AnnoUltimaErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 888, "VP", c1.FormaCapitale2001RedditiGiaAssoggettati);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 889, "CB", c1.FormaCapitale2001VecchiIscritti);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 890, "VP", c1.FormaCapitaleRetribuzioneBiennio);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 891, "PC", c1.FormaCapitaleAliquota);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 892, "VP", c1.TFRRapportiCessatiErogazione);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 893, "VP", c1.TFRRapportiCessatiTotaleImponibile);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 894, "VP", c1.TFRDatiRiepilogativiRedditoRiferimento);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 895, "CB", c1.TFRDatiRiepilogativiVedereIstruzioni);
							// "A96"/"B96" and "A97"/"B97" pair a percentage with an alphanumeric
							// value rather than years with months.
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A96", "PC", c1.TFRDatiRiepilogativiAliquota1);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B96", "AN", c1.TFRDatiRiepilogativiClausola1);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "A97", "PC", c1.TFRDatiRiepilogativiAliquota2);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, "B97", "AN", c1.TFRDatiRiepilogativiClausola2);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 898, "VP", c1.TFRDatiRiepilogativiRiduzioni);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 899, "VP", c1.TFRDatiRiepilogativiTotaleImponibile);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 900, "VP", c1.TFRDatiRiepilogativiImpostaComplessiva);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 901, "VP", c1.TFRDatiRiepilogativiDetrazioniImposta);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 902, "VP", c1.TFRDatiRiepilogativiDetrazioni200308);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 903, "VP", c1.TFRDatiRiepilogativiRitenuteAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 904, "VP", c1.TFRDatiRiepilogativiRitenAnniPrecSospese);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 905, "VP", c1.TFRDatiRiepilogativiRitenute);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 906, "VP", c1.TFRDatiRiepilogativiRitenuteSospese);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 907, "VP", c1.TFRDatiRiepilogativiImportoTassOrdinaria);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 908, "VP", c1.TFRDatiRiepilogativiTassOrdAnniPrec);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 909, "VP", c1.TFRDatiRiepilogativiCompensaz332003);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 910, "VP", c1.TFRDatiRiepilogativiCompensazPost2007);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 911, "VP", c1.TFRDatiRiepilogativiRivalAssoggettate);
							// 912 and 913 are not passed, and 917 to 919 are skipped between 916
							// and 920.
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 914, "CF", c1.CodiceFiscaleDipendenteDeceduto);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 915, "CF", c1.CodiceFiscaleAventeDiritto);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 916, "PC", c1.QuotaSpettanteIndennitaErogate);
							infofloppy("DF", azienda.CodiceFiscale, pf, rigoCU, 920, "PC", c1.ImpostaSostitutivaSaldo);
							// Notes are attached only to the record of detail row 1, so a header
							// with several rows carries bridator notes once.
							if (c1.Rigo == 1)
							{
								// z numbers the notes from 1, so the first note goes to field 1 of
								// the DN section. Notes are taken in the order annot returned
								// them; they are not sorted here.
								int z = 1;
								foreach (var x in annot.Where(x => x.IdTestata == progressivo.Id))
								{
									// At most 43 notes are written: once z reaches 44, later notes
									// are passed over while the loop runs on. With 50 notes,
									// fields 1 to 43 are filled and the last 7 are dropped.
									if (z < 44)
									{
										infofloppy("DN", azienda.CodiceFiscale, pf, rigoCU, z, "AN", x.Codice);
										z++;
									}
								}
							}
							// 732 ogni rigo va in scrittura separata a differenza del modello 730
							scrivirecord(file770, recorddati);
							// The fields are cleared after the write and before the next row sets
							// them again, so no row's position stays set between rows or after the
							// last one.
							rigoattuale = null;
							progressivoattuale = null;
						}
					}
					/* ---------------------------------------------------------------------------------------------------------------------- */
					/* FINE PARTE DF - RIGO TFR */
					/* ---------------------------------------------------------------------------------------------------------------------- */

				}

			}
		}

	}


}
