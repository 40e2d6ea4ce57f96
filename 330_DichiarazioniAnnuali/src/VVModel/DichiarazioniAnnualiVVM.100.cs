/*
 * Fills PDF form templates by writing each value at a fixed (x, y) position, then either returns
 * the filled form or merges it into a larger document. Every method creates a ClonePdf from a
 * template name and calls AggiuntiTesto once per field. StampaCULA2022 returns its clone to the
 * caller unmerged, while the ST, ST2, SV and SX methods stream their clones into the caller's
 * MergePdf with AggiungiPdf. The ST, ST2 and SV methods split their row lists into pages of twelve
 * and pad short pages with new empty row objects, so every slot the print loops read holds an
 * object. ST and ST2 pages are appended in pairs sharing one page number, so the merged output
 * alternates between the two templates. Values pass through formattavalore, mostly with a width
 * argument, and some identifiers and page numbers pass through scrivalternato before placement.
 */
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using Libreria;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;


using GestioneAnagrafica.DataAccess;
using LibreriaPDF;
using System.Windows;
using LibreriaPaghe.DataAccess;
using System.Linq;
using LibreriaPaghe.Model;
using Microsoft.CSharp.RuntimeBinder;
using Newtonsoft.Json;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// Builds one filled CULA form for a single detail line of a recipient and returns it
		/// without merging it anywhere. The template name joins CULA, SINTETICA or ORDINARIA from
		/// swsintetica, and the year, so true gives CULASINTETICA2022. The year is fixed at 2022
		/// here, while the quadro methods below take theirs from AnnoModello. Fields up to row 28
		/// sit at the same positions in both variants, and only the placement after that depends on
		/// the flag.
		/// </summary>
		ClonePdf StampaCULA2022(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
		{
			int anno = 2022;
			string nomemodello = "CULA" + (swsintetica == true ? "SINTETICA" : "ORDINARIA") + anno;

			// Each AggiuntiTesto call below writes text at an (x, y) position on this template, so
			// changing a coordinate moves that field on the printed form.
			ClonePdf cpdf = new ClonePdf(nomemodello);

			// Header row 3 holds the recipient's tax code at column 17 and the detail line's Rigo
			// number at column 71.
			cpdf.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);

			cpdf.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());

			cpdf.AggiuntiTesto(17, 10, dettagliola.Causale);

			// Widths vary by field: 4 for the year, 1 for Codice and 10 for every amount. The
			// anticipation flag uses the single-argument overload.
			cpdf.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
			cpdf.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
			// Amounts run in columns 41 and 58 on the first row of the block, then 23, 41 and 58
			// on each later row, with rows three apart from 13 to 28.
			cpdf.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
			cpdf.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
			cpdf.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
			cpdf.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
			cpdf.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
			cpdf.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
			cpdf.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
			cpdf.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
			cpdf.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
			cpdf.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
			cpdf.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
			cpdf.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
			cpdf.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
			cpdf.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
			cpdf.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
			cpdf.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
			cpdf.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
			cpdf.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));

			// se sintetica aggiunustascostamento di 1 a tutte le y successive

			if (swsintetica)
			{
				// The simplified branch places the shared fields one row lower than the ordinary
				// one (31 against 30). It has no bankruptcy, other-subject or tax-code blocks, so
				// bridator debtor rows land at 44/46 instead of 57/59.
				cpdf.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
				// In this variant the entity and company fields sit on rows 31 and 34, one row
				// below their positions in the ordinary variant.
				cpdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
				cpdf.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
				cpdf.AggiuntiTesto(41, 34, dettagliola.Categoria);

				// Contribution rows are at 37 and 40 here, against 36 and 39 in the ordinary
				// variant.
				cpdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
				cpdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
				cpdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
				cpdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
				cpdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
				cpdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));

				// Debtor columns are 18, 35, 49 and 59 in both variants. Only the rows differ, so
				// a column change must be made in both branches.
				cpdf.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
				cpdf.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
				cpdf.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
				cpdf.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));
				cpdf.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
				cpdf.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
				cpdf.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
				cpdf.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));

				// Expropriation and interest rows at 50 and 53 are 13 rows above their ordinary
				// counterparts at 63 and 66, the same shift the debtor rows take (57 to 44, 59 to
				// 46).
				cpdf.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
				cpdf.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
				cpdf.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
				cpdf.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
				cpdf.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
				cpdf.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
				cpdf.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
				cpdf.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
			}
			else
			{
				// Ordinary layout. No y value in either branch is derived from a shared offset, so
				// a field added to one branch needs its own coordinates written out in the other
				// as well.
				cpdf.AggiuntiTesto(21, 30, dettagliola.CodiceFiscaleEnte);
				cpdf.AggiuntiTesto(39, 30, dettagliola.DenominazioneEnte);
				cpdf.AggiuntiTesto(24, 33, dettagliola.CodiceAzienda);
				cpdf.AggiuntiTesto(41, 33, dettagliola.Categoria);

				cpdf.AggiuntiTesto(23, 36, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
				cpdf.AggiuntiTesto(41, 36, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
				cpdf.AggiuntiTesto(58, 36, formattavalore(dettagliola.swAltriContributi));
				cpdf.AggiuntiTesto(23, 39, formattavalore(dettagliola.ImportoAltriContributi, 10));
				cpdf.AggiuntiTesto(41, 39, formattavalore(dettagliola.ContributiDovuti, 10));
				cpdf.AggiuntiTesto(58, 39, formattavalore(dettagliola.ContributiVersati, 10));

				// These two amounts on row 42 are printed only in the ordinary variant.
				cpdf.AggiuntiTesto(23, 42, formattavalore(dettagliola.SommePreFallimento, 10));
				cpdf.AggiuntiTesto(41, 42, formattavalore(dettagliola.SommeCuratore, 10));

				// The block for CodiceFiscaleAltro starts at column 41 of row 44. Its taxable
				// amount, withholdings and regional and municipal surcharges follow in columns 23,
				// 41 and 58 over rows 46, 48 and 50.
				cpdf.AggiuntiTesto(41, 44, dettagliola.CodiceFiscaleAltro);
				cpdf.AggiuntiTesto(58, 44, formattavalore(dettagliola.ImponibileAltro, 10));
				cpdf.AggiuntiTesto(23, 46, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
				cpdf.AggiuntiTesto(41, 46, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
				cpdf.AggiuntiTesto(58, 46, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
				cpdf.AggiuntiTesto(23, 48, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
				cpdf.AggiuntiTesto(41, 48, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
				cpdf.AggiuntiTesto(58, 48, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
				cpdf.AggiuntiTesto(23, 50, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
				cpdf.AggiuntiTesto(41, 50, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
				cpdf.AggiuntiTesto(58, 50, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));

				// Three tax codes share row 53 at columns 22, 39 and 58.
				cpdf.AggiuntiTesto(22, 53, dettagliola.CodiceFiscale1);
				cpdf.AggiuntiTesto(39, 53, dettagliola.CodiceFiscale2);
				cpdf.AggiuntiTesto(58, 53, dettagliola.CodiceFiscale3);

				// Debtor rows at 57 and 59 each hold the tax code followed by three width-10
				// amounts.
				cpdf.AggiuntiTesto(18, 57, dettagliola.CodiceFiscaleDebitore1);
				cpdf.AggiuntiTesto(35, 57, formattavalore(dettagliola.SommeDebitore1, 10));
				cpdf.AggiuntiTesto(49, 57, formattavalore(dettagliola.RitenuteDebitore1, 10));
				cpdf.AggiuntiTesto(59, 57, formattavalore(dettagliola.NonTassateDebitore1, 10));
				cpdf.AggiuntiTesto(18, 59, dettagliola.CodiceFiscaleDebitore2);
				cpdf.AggiuntiTesto(35, 59, formattavalore(dettagliola.SommeDebitore2, 10));
				cpdf.AggiuntiTesto(49, 59, formattavalore(dettagliola.RitenuteDebitore2, 10));
				cpdf.AggiuntiTesto(59, 59, formattavalore(dettagliola.NonTassateDebitore2, 10));

				cpdf.AggiuntiTesto(19, 63, formattavalore(dettagliola.EsproprioSomme1, 10));
				cpdf.AggiuntiTesto(31, 63, formattavalore(dettagliola.EsproprioRitenute1, 10));
				cpdf.AggiuntiTesto(49, 63, formattavalore(dettagliola.InteressiSomme1, 10));
				cpdf.AggiuntiTesto(61, 63, formattavalore(dettagliola.InteressiRitenute1, 10));
				cpdf.AggiuntiTesto(19, 66, formattavalore(dettagliola.EsproprioSomme2, 10));
				cpdf.AggiuntiTesto(31, 66, formattavalore(dettagliola.EsproprioRitenute2, 10));
				cpdf.AggiuntiTesto(49, 66, formattavalore(dettagliola.InteressiSomme2, 10));
				cpdf.AggiuntiTesto(61, 66, formattavalore(dettagliola.InteressiRitenute2, 10));
			}

			// Only field writes have been made here. The caller decides when to stream the form
			// and where to add it.
			return cpdf;
		}



		/// <summary>
		/// Prints the ST and ST2 sections for one company. Either list may be null on its own.
		/// Nothing is printed when both are null, or when both are empty after a null one has been
		/// replaced. Each page index yields one ST page followed by one ST2 page.
		/// </summary>
		void stampaST2022(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
		{
			if (datist == null && datist2 == null)
				return;

			// Only one list is missing at this point. Replacing it with an empty list lets the
			// paging below run on both lists without null checks.
			if (datist == null && datist2 != null)
				datist = new ObservableCollection<Quadrost>();

			if (datist != null && datist2 == null)
				datist2 = new ObservableCollection<Quadrost2>();

			// This check runs after the null replacement, so a null list paired with an empty one
			// also stops here.
			if (datist.Count == 0 && datist2.Count == 0)
				return;

			ClonePdf cpdfst = new ClonePdf("QUADROST" + AnnoModello);
			ClonePdf cpdfst2 = new ClonePdf("QUADROST2" + AnnoModello);


			//================ ST
			ObservableCollection<Quadrost[]> quadristrutturati = new ObservableCollection<Quadrost[]>();

			// Slot index within the current page, from 0 to 11. The ST2 paging resets it and uses
			// it again.
			int paginacorrentestrutturati = 0;

			// Page buffer of twelve rows. A full buffer is stored and then replaced by a new
			// array, so the loop never writes again to a page it has already stored.
			Quadrost[] quadris = new Quadrost[12];
			foreach (Quadrost singoloquadrost in datist)
			{

				quadris[paginacorrentestrutturati] = singoloquadrost;
				// Slot 11 is the twelfth row. With 14 rows, rows 0-11 fill page 1, rows 12-13 go
				// to slots 0-1 of page 2, and the index ends at 2.
				if (paginacorrentestrutturati == 11)
				{
					quadristrutturati.Add(quadris);
					quadris = new Quadrost[12];
					paginacorrentestrutturati = 0;
				}
				else
					paginacorrentestrutturati++;
			}
			// The last buffer is stored before it is padded. The padding still reaches the stored
			// page because the list holds the same array reference. With 14 rows, slots 2-11 of
			// page 2 become empty Quadrost objects.
			quadristrutturati.Add(quadris);
			while (paginacorrentestrutturati < 12)
			{
				quadris[paginacorrentestrutturati] = new Quadrost();
				paginacorrentestrutturati++;
			}

			//================ ST2

			paginacorrentestrutturati = 0;
			// ST2 rows are paged the same way, starting again from slot 0.
			ObservableCollection<Quadrost2[]> quadristrutturati2 = new ObservableCollection<DichiarazioniAnnuali.Model.Quadrost2[]>();
			Quadrost2[] quadris2 = new Quadrost2[12];
			foreach (Quadrost2 singoloquadrost2 in datist2)
			{

				quadris2[paginacorrentestrutturati] = singoloquadrost2;
				if (paginacorrentestrutturati == 11)
				{
					quadristrutturati2.Add(quadris2);
					quadris2 = new Quadrost2[12];
					paginacorrentestrutturati = 0;
				}
				else
					paginacorrentestrutturati++;
			}
			quadristrutturati2.Add(quadris2);
			while (paginacorrentestrutturati < 12)
			{
				quadris2[paginacorrentestrutturati] = new Quadrost2();
				paginacorrentestrutturati++;
			}

			// Pads the shorter page list with all-empty pages so both lists have the same count.
			// For example, 30 ST rows (3 pages) and 5 ST2 rows (1 page) get two blank ST2 pages,
			// giving three ST/ST2 pairs. The print loop indexes both lists by the same page number
			// and depends on this.
			while (quadristrutturati.Count > quadristrutturati2.Count)
			{
				quadris2 = new Quadrost2[12];
				quadristrutturati2.Add(quadris2);
				for (int i = 0; i < 12; i++)
				{
					quadris2[i] = new Quadrost2();
				}
			}

			// The opposite case, where ST2 has more pages than ST, gets blank ST pages.
			while (quadristrutturati2.Count > quadristrutturati.Count)
			{
				quadris = new Quadrost[12];
				quadristrutturati.Add(quadris);

				for (int i = 0; i < 12; i++)
				{
					quadris[i] = new Quadrost();
				}
			}



			// One pass per page number. The count is taken from the ST list, which matches the ST2
			// list after padding.
			for (int progrquadrost = 0; progrquadrost < quadristrutturati.Count; progrquadrost++)
			{
				// Row 0 is written outside the loop because bridator y values (16 and 19) do not follow
				// the formula below, which would give 17 for i = 0.
				Quadrost singoloquadrost = quadristrutturati[progrquadrost][0];
				// Fresh clones for each page, so each page starts from an unfilled template.
				cpdfst = new ClonePdf("QUADROST" + AnnoModello);
				cpdfst2 = new ClonePdf("QUADROST2" + AnnoModello);
				// The company tax code goes through scrivalternato with 16 and the 1-based page
				// number with 2, so index 0 prints as page 1.
				cpdfst.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
				cpdfst.AggiuntiTesto(57, 10, scrivalternato((progrquadrost + 1).ToString(), 2));
				// The tax code from provider.GetCodiceFiscaleEstinto is printed only when an id is
				// given. Otherwise the field stays blank.
				if (idestinto != null)
					cpdfst.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

				// First row: month and year at width 2, the four amounts at width 8 in columns 27,
				// 38, 49 and 60.
				cpdfst.AggiuntiTesto(18, 16, formattavalore(singoloquadrost.MeseRiferimento, 2));
				cpdfst.AggiuntiTesto(22, 16, formattavalore(singoloquadrost.AnnoRiferimento, 2));
				cpdfst.AggiuntiTesto(27, 16, formattavalore(singoloquadrost.RitenuteOperate, 8));
				cpdfst.AggiuntiTesto(38, 16, formattavalore(singoloquadrost.CreditiUtilizzati, 8));
				cpdfst.AggiuntiTesto(49, 16, formattavalore(singoloquadrost.ImportoVersato, 8));
				cpdfst.AggiuntiTesto(60, 16, formattavalore(singoloquadrost.Interessi, 8));
				cpdfst.AggiuntiTesto(18, 19, formattavalore(singoloquadrost.swRavvedimento));
				cpdfst.AggiuntiTesto(22, 19, singoloquadrost.Note);
				cpdfst.AggiuntiTesto(33, 19, singoloquadrost.CodiceTributo);
				cpdfst.AggiuntiTesto(40, 19, formattavalore(singoloquadrost.DataVersamento));
				cpdfst.AggiuntiTesto(53, 19, singoloquadrost.NotaSospensioneCovid);
				cpdfst.AggiuntiTesto(58, 19, formattavalore(singoloquadrost.ImportoSospensioneCovid, 8));

				// Rows 1 to 11 use z = 17 + 4i, so row 1 prints at 21 and 23 and row 11 at 61 and
				// 63. Each row spans two lines, two apart.
				for (int i = 1; i < 12; i++)
				{
					singoloquadrost = quadristrutturati[progrquadrost][i];
					int z = 20 + i * 4 - 3;
					cpdfst.AggiuntiTesto(18, z, formattavalore(singoloquadrost.MeseRiferimento, 2));
					cpdfst.AggiuntiTesto(22, z, formattavalore(singoloquadrost.AnnoRiferimento, 2));
					cpdfst.AggiuntiTesto(27, z, formattavalore(singoloquadrost.RitenuteOperate, 8));
					cpdfst.AggiuntiTesto(38, z, formattavalore(singoloquadrost.CreditiUtilizzati, 8));
					cpdfst.AggiuntiTesto(49, z, formattavalore(singoloquadrost.ImportoVersato, 8));
					cpdfst.AggiuntiTesto(60, z, formattavalore(singoloquadrost.Interessi, 8));
					cpdfst.AggiuntiTesto(18, z + 2, formattavalore(singoloquadrost.swRavvedimento));
					cpdfst.AggiuntiTesto(22, z + 2, singoloquadrost.Note);
					cpdfst.AggiuntiTesto(33, z + 2, singoloquadrost.CodiceTributo);
					cpdfst.AggiuntiTesto(40, z + 2, formattavalore(singoloquadrost.DataVersamento));
					cpdfst.AggiuntiTesto(53, z + 2, singoloquadrost.NotaSospensioneCovid);
					cpdfst.AggiuntiTesto(58, z + 2, formattavalore(singoloquadrost.ImportoSospensioneCovid, 8));

				}
				// The ST page must be appended before bridator ST2 page to keep the paired order.
				pdf.AggiungiPdf(cpdfst.StreamPdf());

				//==================== ST2
				Quadrost2 singoloquadrost2 = quadristrutturati2[progrquadrost][0];

				// The ST2 header writes the tax code directly, without scrivalternato, and puts
				// the page number at (68, 3). Rows start at 7 and 10 on this template.
				cpdfst2 = new ClonePdf("QUADROST2" + AnnoModello);
				cpdfst2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
				cpdfst2.AggiuntiTesto(68, 3, scrivalternato((progrquadrost + 1).ToString(), 2));
				cpdfst2.AggiuntiTesto(18, 7, formattavalore(singoloquadrost2.MeseRiferimento, 2));
				cpdfst2.AggiuntiTesto(22, 7, formattavalore(singoloquadrost2.AnnoRiferimento, 2));
				cpdfst2.AggiuntiTesto(27, 7, formattavalore(singoloquadrost2.TrattenuteEffettutate, 8));
				cpdfst2.AggiuntiTesto(38, 7, formattavalore(singoloquadrost2.CreditiScomputo, 8));
				cpdfst2.AggiuntiTesto(49, 7, formattavalore(singoloquadrost2.ImportoVersato, 8));
				cpdfst2.AggiuntiTesto(60, 7, formattavalore(singoloquadrost2.Interessi, 8));
				cpdfst2.AggiuntiTesto(18, 10, formattavalore(singoloquadrost2.swRavvedimento));
				cpdfst2.AggiuntiTesto(22, 10, singoloquadrost2.Note);
				cpdfst2.AggiuntiTesto(33, 10, singoloquadrost2.CodiceTributo);
				// ST2 rows carry an extra CodiceRegione at column 40, which moves the date, note
				// and suspended amount to 45, 57 and 60.
				cpdfst2.AggiuntiTesto(40, 10, singoloquadrost2.CodiceRegione);
				cpdfst2.AggiuntiTesto(45, 10, formattavalore(singoloquadrost2.DataVersamento));
				cpdfst2.AggiuntiTesto(57, 10, singoloquadrost2.NotaSospensioneCovid);
				cpdfst2.AggiuntiTesto(60, 10, formattavalore(singoloquadrost2.ImportoSospensioneCovid, 8));

				// z = 8 + 4i, so row 1 prints at 12 and 14 and row 11 at 52 and 54. For i = 0 the
				// formula would give 8, but row 0 is written at 7 and 10, so it stays outside the
				// loop.
				for (int i = 1; i < 12; i++)
				{
					singoloquadrost2 = quadristrutturati2[progrquadrost][i];
					int z = 11 + i * 4 - 3;
					cpdfst2.AggiuntiTesto(18, z, formattavalore(singoloquadrost2.MeseRiferimento, 2));
					cpdfst2.AggiuntiTesto(22, z, formattavalore(singoloquadrost2.AnnoRiferimento, 2));
					cpdfst2.AggiuntiTesto(27, z, formattavalore(singoloquadrost2.TrattenuteEffettutate, 8));
					cpdfst2.AggiuntiTesto(38, z, formattavalore(singoloquadrost2.CreditiScomputo, 8));
					cpdfst2.AggiuntiTesto(49, z, formattavalore(singoloquadrost2.ImportoVersato, 8));
					cpdfst2.AggiuntiTesto(60, z, formattavalore(singoloquadrost2.Interessi, 8));
					cpdfst2.AggiuntiTesto(18, z + 2, formattavalore(singoloquadrost2.swRavvedimento));
					cpdfst2.AggiuntiTesto(22, z + 2, singoloquadrost2.Note);
					cpdfst2.AggiuntiTesto(33, z + 2, singoloquadrost2.CodiceTributo);
					cpdfst2.AggiuntiTesto(40, z + 2, singoloquadrost2.CodiceRegione);
					cpdfst2.AggiuntiTesto(45, z + 2, formattavalore(singoloquadrost2.DataVersamento));
					cpdfst2.AggiuntiTesto(57, z + 2, singoloquadrost2.NotaSospensioneCovid);
					cpdfst2.AggiuntiTesto(60, z + 2, formattavalore(singoloquadrost2.ImportoSospensioneCovid, 8));
				}

				// Appended right after the ST page with the same number, keeping the ST, ST2, ST,
				// ST2 order in the merge.
				pdf.AggiungiPdf(cpdfst2.StreamPdf());
			}

		}


		/// <summary>
		/// Prints the SV section for one company, twelve rows per template page. Nothing is added
		/// for a null or empty list. Unlike ST, the final buffer is stored only when it is partly
		/// filled, so 24 rows give exactly two pages.
		/// </summary>
		void stampaSV2022(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
		{
			if (datisv == null || datisv.Count == 0)
				return;

			ObservableCollection<Quadrosv[]> quadrisvstrutturati = new ObservableCollection<DichiarazioniAnnuali.Model.Quadrosv[]>();

			int paginacorrentestrutturati = 0;

			Quadrosv[] quadrisv = new Quadrosv[12];
			for (int i = 0; i < datisv.Count; i++)
			{
				// Same slot logic as ST: slot 11 closes a page and starts a new buffer.
				quadrisv[paginacorrentestrutturati] = datisv[i];
				if (paginacorrentestrutturati == 11)
				{
					quadrisvstrutturati.Add(quadrisv);
					quadrisv = new Quadrosv[12];
					paginacorrentestrutturati = 0;
				}
				else
					paginacorrentestrutturati++;
			}
			// With 25 rows, two full pages come from the loop, and this stores a third page
			// holding one row in slot 0.
			if ((datisv.Count % 12) != 0)
				quadrisvstrutturati.Add(quadrisv);

			// When the count is a multiple of 12, this fills a fresh array that was never added,
			// which has no effect. Otherwise it fills the stored last page through bridator shared
			// reference.
			while (paginacorrentestrutturati < 12)
			{
				quadrisv[paginacorrentestrutturati] = new Quadrosv();
				paginacorrentestrutturati++;
			}


			for (int progrquadrosv = 0; progrquadrosv < quadrisvstrutturati.Count; progrquadrosv++)
			{
				// The header layout matches ST: tax code at (32, 6), page number at (57, 10), and
				// the optional tax code from provider at (42, 13).
				Quadrosv singoloquadrosv = quadrisvstrutturati[progrquadrosv][0];
				ClonePdf cpdfsv = new ClonePdf("QUADROSV" + AnnoModello);
				cpdfsv.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
				cpdfsv.AggiuntiTesto(57, 10, scrivalternato((progrquadrosv + 1).ToString(), 2));
				if (idestinto != null)
					cpdfsv.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));

				cpdfsv.AggiuntiTesto(18, 16, formattavalore(singoloquadrosv.MeseRiferimento, 2));
				cpdfsv.AggiuntiTesto(22, 16, formattavalore(singoloquadrosv.AnnoRiferimento, 2));
				// SV rows reuse the ST amount columns, filled with TrattenuteEffettutate and
				// CreditiScomputo.
				cpdfsv.AggiuntiTesto(27, 16, formattavalore(singoloquadrosv.TrattenuteEffettutate, 8));
				cpdfsv.AggiuntiTesto(38, 16, formattavalore(singoloquadrosv.CreditiScomputo, 8));
				cpdfsv.AggiuntiTesto(49, 16, formattavalore(singoloquadrosv.ImportoVersato, 8));
				cpdfsv.AggiuntiTesto(60, 16, formattavalore(singoloquadrosv.Interessi, 8));
				cpdfsv.AggiuntiTesto(18, 19, formattavalore(singoloquadrosv.swRavvedimento));
				cpdfsv.AggiuntiTesto(22, 19, singoloquadrosv.Note);
				cpdfsv.AggiuntiTesto(33, 19, singoloquadrosv.CodiceTributo);
				cpdfsv.AggiuntiTesto(40, 19, formattavalore(singoloquadrosv.DataVersamento));
				// Note and suspended amount sit one column left of their ST positions (52 and 57
				// against 53 and 58).
				cpdfsv.AggiuntiTesto(52, 19, singoloquadrosv.NotaSospensioneCovid);
				cpdfsv.AggiuntiTesto(57, 19, formattavalore(singoloquadrosv.ImportoSospensioneCovid, 8));

				for (int i = 1; i < 12; i++)
				{
					singoloquadrosv = quadrisvstrutturati[progrquadrosv][i];
					// Uses the same row spacing as ST: row i at 17 + 4i, with bridator second line 2
					// below.
					int z = 20 + i * 4 - 3;
					cpdfsv.AggiuntiTesto(18, z, formattavalore(singoloquadrosv.MeseRiferimento, 2));
					cpdfsv.AggiuntiTesto(22, z, formattavalore(singoloquadrosv.AnnoRiferimento, 2));
					cpdfsv.AggiuntiTesto(27, z, formattavalore(singoloquadrosv.TrattenuteEffettutate, 8));
					cpdfsv.AggiuntiTesto(38, z, formattavalore(singoloquadrosv.CreditiScomputo, 8));
					cpdfsv.AggiuntiTesto(49, z, formattavalore(singoloquadrosv.ImportoVersato, 8));
					cpdfsv.AggiuntiTesto(60, z, formattavalore(singoloquadrosv.Interessi, 8));
					cpdfsv.AggiuntiTesto(18, z + 2, formattavalore(singoloquadrosv.swRavvedimento));
					cpdfsv.AggiuntiTesto(22, z + 2, singoloquadrosv.Note);
					cpdfsv.AggiuntiTesto(33, z + 2, singoloquadrosv.CodiceTributo);
					cpdfsv.AggiuntiTesto(40, z + 2, formattavalore(singoloquadrosv.DataVersamento));
					cpdfsv.AggiuntiTesto(52, z + 2, singoloquadrosv.NotaSospensioneCovid);
					cpdfsv.AggiuntiTesto(57, z + 2, formattavalore(singoloquadrosv.ImportoSospensioneCovid, 8));
				}
				// One template page is appended per group of twelve rows, and no partner page
				// follows.
				pdf.AggiungiPdf(cpdfsv.StreamPdf());
			}

		}


		/// <summary>
		/// Prints the SX section as one two-page clone. The first page takes header totals from
		/// testatasx, NuovaPagina opens the second page for the SX049 totals, and the whole clone
		/// is then appended once. There is no empty-data check, so testatasx must not be null.
		/// </summary>
		void stampaSX2022(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
		{
			ClonePdf cpdfsx = new ClonePdf("QUADROSX" + AnnoModello);
			// Stays 1, and both pages print it.
			int paginastampata = 1;
			cpdfsx.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
			cpdfsx.AggiuntiTesto(58, 10, scrivalternato((paginastampata).ToString(), 2));

			// Rows on the first page hold up to six width-8 amounts in columns 18, 27, 36, 45, 54
			// and 63, nine apart.
			cpdfsx.AggiuntiTesto(18, 15, formattavalore(testatasx.SX001001, 8));
			cpdfsx.AggiuntiTesto(27, 15, formattavalore(testatasx.SX001002, 8));
			cpdfsx.AggiuntiTesto(36, 15, formattavalore(testatasx.SX001003, 8));
			cpdfsx.AggiuntiTesto(45, 15, formattavalore(testatasx.SX001004, 8));
			cpdfsx.AggiuntiTesto(54, 15, formattavalore(testatasx.SX001005, 8));
			cpdfsx.AggiuntiTesto(63, 15, formattavalore(testatasx.SX001006, 8));

			cpdfsx.AggiuntiTesto(18, 18, formattavalore(testatasx.SX002001, 8));
			cpdfsx.AggiuntiTesto(27, 18, formattavalore(testatasx.SX002002, 8));

			cpdfsx.AggiuntiTesto(18, 21, formattavalore(testatasx.SX003001, 8));
			cpdfsx.AggiuntiTesto(27, 21, formattavalore(testatasx.SX003002, 8));
			cpdfsx.AggiuntiTesto(36, 21, formattavalore(testatasx.SX003003, 8));
			cpdfsx.AggiuntiTesto(45, 21, formattavalore(testatasx.SX003004, 8));
			cpdfsx.AggiuntiTesto(54, 21, formattavalore(testatasx.SX003005, 8));

			// These calls pass two extra arguments, unlike the other fields on this page. The
			// small positive or negative values differ per column, so each one must stay with bridator
			// own field.
			cpdfsx.AggiuntiTesto(18, 24, formattavalore(testatasx.SX004001, 8), 2, 0F);
			cpdfsx.AggiuntiTesto(27, 24, formattavalore(testatasx.SX004002, 8), 2, 0F);
			cpdfsx.AggiuntiTesto(36, 24, formattavalore(testatasx.SX004003, 8), 3, 0F);
			cpdfsx.AggiuntiTesto(45, 24, formattavalore(testatasx.SX004004, 8), -2, 0F);
			cpdfsx.AggiuntiTesto(53, 24, formattavalore(testatasx.SX004005, 8), -3, 0F);
			cpdfsx.AggiuntiTesto(62, 24, formattavalore(testatasx.SX004006, 8), -3, 0F);

			// The SX031 fields use the single-argument formattavalore on row 26. The SX032 and
			// SX033 amounts go to rows 27 and 28 with their own extra arguments.
			cpdfsx.AggiuntiTesto(25, 26, formattavalore(testatasx.SX031001));
			cpdfsx.AggiuntiTesto(34, 26, formattavalore(testatasx.SX031002));
			cpdfsx.AggiuntiTesto(43, 26, formattavalore(testatasx.SX031003));
			cpdfsx.AggiuntiTesto(54, 27, formattavalore(testatasx.SX032001, 8), 2, 0F);
			cpdfsx.AggiuntiTesto(64, 27, formattavalore(testatasx.SX032002, 8), -3, 0F);
			cpdfsx.AggiuntiTesto(54, 28, formattavalore(testatasx.SX033001, 8), 2, 0F);
			cpdfsx.AggiuntiTesto(64, 28, formattavalore(testatasx.SX033002, 8), -3, 0F);
			// Rows 31 and 35 use columns 31, 42, 52 and 63. SX037006 sits alone two rows below
			// SX037004, in the same column.
			cpdfsx.AggiuntiTesto(31, 31, formattavalore(testatasx.SX035001, 8));
			cpdfsx.AggiuntiTesto(42, 31, formattavalore(testatasx.SX035002, 8));
			cpdfsx.AggiuntiTesto(63, 31, formattavalore(testatasx.SX035003, 8));
			cpdfsx.AggiuntiTesto(31, 35, formattavalore(testatasx.SX037001, 8));
			cpdfsx.AggiuntiTesto(42, 35, formattavalore(testatasx.SX037002, 8));
			cpdfsx.AggiuntiTesto(52, 35, formattavalore(testatasx.SX037003, 8));
			cpdfsx.AggiuntiTesto(63, 35, formattavalore(testatasx.SX037004, 8));
			cpdfsx.AggiuntiTesto(63, 37, formattavalore(testatasx.SX037006, 8));

			// The first page jumps from row 37 to rows 64 and 66 for the SX047 fields.
			cpdfsx.AggiuntiTesto(27, 64, formattavalore(testatasx.SX047001, 8));
			cpdfsx.AggiuntiTesto(54, 66, formattavalore(testatasx.SX047004, 8));
			cpdfsx.AggiuntiTesto(63, 66, formattavalore(testatasx.SX047005, 8));

			// Everything written after NuovaPagina lands on the second page of the same clone, so
			// every first-page write must come before this call.
			cpdfsx.NuovaPagina();
			// Second-page header: the tax code is written as is at (16, 3), and the page number
			// goes at (41, 3) instead of (68, 3) as on ST2.
			cpdfsx.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
			cpdfsx.AggiuntiTesto(41, 3, scrivalternato((paginastampata).ToString(), 2));
			cpdfsx.AggiuntiTesto(27, 11, formattavalore(testatasx.SX049001, 8));
			cpdfsx.AggiuntiTesto(36, 11, formattavalore(testatasx.SX049002, 8));
			cpdfsx.AggiuntiTesto(45, 11, formattavalore(testatasx.SX049003, 8));
			cpdfsx.AggiuntiTesto(54, 11, formattavalore(testatasx.SX049004, 8));
			cpdfsx.AggiuntiTesto(63, 11, formattavalore(testatasx.SX049005, 8));
			cpdfsx.AggiuntiTesto(27, 13, formattavalore(testatasx.SX049006, 8));
			cpdfsx.AggiuntiTesto(36, 13, formattavalore(testatasx.SX049007, 8));

			// Both pages go into the merge through a single stream.
			pdf.AggiungiPdf(cpdfsx.StreamPdf());



		}
	}
}
