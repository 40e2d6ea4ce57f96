/*
 * Fills fixed-layout PDF templates by writing text at column and row grid positions, one template
 * per return section. StampaCULA2020 builds a single page for one recipient detail row and returns
 * it to the caller. stampaST2020 and stampaSV2020 split their rows into pages of 12, pad the last
 * page with blank objects and append one page per group to the caller's MergePdf. stampaST2020
 * also pairs its two lists so each page number yields one QUADROST page followed by one QUADROST2
 * page. stampaSX2020 prints one page from a single header object. All of them use the class
 * members formattavalore and scrivalternato, and all but StampaCULA2020 take the template year
 * from AnnoModello.
 */
using DichiarazioniAnnuali.DataAccess;
using LibreriaPDF;
using Controlli;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VM;
using Libreria;
using LibreriaPaghe.Obvotix.Carriera_e_Documenti.Model;
using Main.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// Builds the self-employment income page for one recipient row. The template is chosen by
		/// layout and a fixed year. The short layout leaves out the bankruptcy, other-party and tax
		/// code fields, so bridator later rows sit higher on the page.
		/// </summary>
		ClonePdf StampaCULA2020(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
		{
			// Unlike the other methods here, the template name ignores AnnoModello, so a change of
			// model year does not reach this page.
			int anno = 2020;     //quest'anno e' fisso
			// For example, the short layout gives "CULASINTETICA2020" and the full layout gives
			// "CULAORDINARIA2020".
			string nomemodello = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + anno.ToString();
			ClonePdf pdf = new ClonePdf(nomemodello);
			// The first argument of AggiuntiTesto is the column and the second is the row. The
			// recipient's tax code and the row number of the detail line go in the page header.
			pdf.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
			pdf.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
			pdf.AggiuntiTesto(17, 10, dettagliola.Causale);
			// The second argument to formattavalore changes with the field: 4 for the year, 1 for
			// the code and 10 for amounts. The one-argument form is used for the sw flags.
			pdf.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
			pdf.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
			pdf.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
			pdf.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
			pdf.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
			pdf.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
			pdf.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
			pdf.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
			pdf.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
			pdf.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
			pdf.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
			pdf.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
			pdf.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
			pdf.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
			pdf.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
			pdf.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
			pdf.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
			pdf.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
			pdf.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
			pdf.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));
			// The cells from row 31 to row 40 are the same in both branches. If one of them moves
			// on the template, it has to be changed in both branches.
			if (swsintetica)
			{
				pdf.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
				pdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
				pdf.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
				pdf.AggiuntiTesto(41, 34, dettagliola.Categoria);
				pdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
				pdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
				pdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
				pdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
				pdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
				pdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
				// In the short layout the debtor rows sit at 44 and 46, and the expropriation and
				// interest rows sit at 50 and 53.
				pdf.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
				pdf.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
				pdf.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
				pdf.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));
				pdf.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
				pdf.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
				pdf.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
				pdf.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));
				pdf.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
				pdf.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
				pdf.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
				pdf.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
				pdf.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
				pdf.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
				pdf.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
				pdf.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
			}
			else
			{
				pdf.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
				pdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
				pdf.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
				pdf.AggiuntiTesto(41, 34, dettagliola.Categoria);
				pdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
				pdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
				pdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
				pdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
				pdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
				pdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
				// These fields exist only in the full layout and take up rows 43 to 54.
				pdf.AggiuntiTesto(23, 43, formattavalore(dettagliola.SommePreFallimento, 10));
				pdf.AggiuntiTesto(41, 43, formattavalore(dettagliola.SommeCuratore, 10));
				pdf.AggiuntiTesto(41, 45, dettagliola.CodiceFiscaleAltro);
				pdf.AggiuntiTesto(58, 45, formattavalore(dettagliola.ImponibileAltro, 10));
				pdf.AggiuntiTesto(23, 47, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
				pdf.AggiuntiTesto(41, 47, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
				pdf.AggiuntiTesto(58, 47, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
				pdf.AggiuntiTesto(23, 49, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
				pdf.AggiuntiTesto(41, 49, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
				pdf.AggiuntiTesto(58, 49, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
				pdf.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
				pdf.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
				pdf.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
				pdf.AggiuntiTesto(22, 54, dettagliola.CodiceFiscale1);
				pdf.AggiuntiTesto(39, 54, dettagliola.CodiceFiscale2);
				pdf.AggiuntiTesto(58, 54, dettagliola.CodiceFiscale3);
				// The debtor, expropriation and interest rows use the same columns as in the short
				// layout, but every row is 14 lower: 44 becomes 58, 46 becomes 60, 50 becomes 64
				// and 53 becomes 67.
				pdf.AggiuntiTesto(18, 58, dettagliola.CodiceFiscaleDebitore1);
				pdf.AggiuntiTesto(35, 58, formattavalore(dettagliola.SommeDebitore1, 10));
				pdf.AggiuntiTesto(49, 58, formattavalore(dettagliola.RitenuteDebitore1, 10));
				pdf.AggiuntiTesto(59, 58, formattavalore(dettagliola.NonTassateDebitore1, 10));
				pdf.AggiuntiTesto(18, 60, dettagliola.CodiceFiscaleDebitore2);
				pdf.AggiuntiTesto(35, 60, formattavalore(dettagliola.SommeDebitore2, 10));
				pdf.AggiuntiTesto(49, 60, formattavalore(dettagliola.RitenuteDebitore2, 10));
				pdf.AggiuntiTesto(59, 60, formattavalore(dettagliola.NonTassateDebitore2, 10));
				pdf.AggiuntiTesto(19, 64, formattavalore(dettagliola.EsproprioSomme1, 10));
				pdf.AggiuntiTesto(31, 64, formattavalore(dettagliola.EsproprioRitenute1, 10));
				pdf.AggiuntiTesto(49, 64, formattavalore(dettagliola.InteressiSomme1, 10));
				pdf.AggiuntiTesto(61, 64, formattavalore(dettagliola.InteressiRitenute1, 10));
				pdf.AggiuntiTesto(19, 67, formattavalore(dettagliola.EsproprioSomme2, 10));
				pdf.AggiuntiTesto(31, 67, formattavalore(dettagliola.EsproprioRitenute2, 10));
				pdf.AggiuntiTesto(49, 67, formattavalore(dettagliola.InteressiSomme2, 10));
				pdf.AggiuntiTesto(61, 67, formattavalore(dettagliola.InteressiRitenute2, 10));
			}



			// The page is returned on its own. The caller must add it to a merged document,
			// because this method does not append to a MergePdf as the section methods below do.
			return pdf;
		}
		/// <summary>
		/// Appends pairs of pages to pdf. For each page index there is one QUADROST page with up to
		/// 12 datist rows and then one QUADROST2 page with up to 12 datist2 rows. A null list
		/// counts as empty. If both lists are null or empty, nothing is added.
		/// </summary>
		void stampaST2020(MergePdf pdf, Aziende aziendadastampare, System.Collections.ObjectModel.ObservableCollection<Quadrost> datist, System.Collections.ObjectModel.ObservableCollection<Quadrost2> datist2, int? idestinto)
		{
			if (datist == null && datist2 == null)
				return;
			// Only one list can be null at this point, and it is replaced with an empty
			// collection. This lets the Count checks and the loops below read both lists without
			// null tests.
			if (datist == null && datist2 != null)
				datist = new ObservableCollection<Quadrost>();
			if (datist != null && datist2 == null)
				datist2 = new ObservableCollection<Quadrost2>();
			if (datist.Count == 0 && datist2.Count == 0)
				return;

			ClonePdf pdfst = new ClonePdf("QUADROST" + AnnoModello.ToString());
			ClonePdf pdfst2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());

			// Each array in these lists becomes one printed page. It always holds 12 row slots,
			// and any slot that is not filled gets a blank object below.
			ObservableCollection<Quadrost[]> datist_array = new ObservableCollection<Quadrost[]>();
			ObservableCollection<Quadrost2[]> datist2_array = new ObservableCollection<Quadrost2[]>();
			// c1 is the next free slot in the current 12-slot array, from 0 to 11.
			int c1 = 0;
			Quadrost[] temporaryST = new Quadrost[12];
			Quadrost2[] temporaryST2;
			// With 14 rows, rows 0 to 11 fill the first array, which is added when c1 reaches 11.
			// Rows 12 and 13 go into a second array and leave c1 at 2.
			for (int c = 0; c < datist.Count; c++)
			{ //METTO I DATI IN UNA STRUTTURA A ROTTURE
				temporaryST[c1] = datist[c];
				if (c1 == 11)
				{
					datist_array.Add(temporaryST);
					temporaryST = new Quadrost[12];
					c1 = 0;
				}
				else
					c1++;
			}
			// The partial array is added before bridator blank rows are filled. This works because the
			// list holds the array itself, so the fill below still reaches the printed page. When
			// the count is a multiple of 12, c1 is 0 and the fill only touches a fresh array that
			// is never added.
			if (datist.Count % 12 != 0)
				datist_array.Add(temporaryST);
			// Continuing the 14-row example, slots 2 to 11 of the second array get new blank
			// Quadrost objects. This way the page loop never reads a null slot.
			while (c1 < 12)
			{ //riempio colla blank
				temporaryST[c1] = new Quadrost();
				c1++;
			}

			// The ST2 rows go through the same chunking and padding steps, starting from slot 0 in
			// a fresh array.
			c1 = 0;
			temporaryST2 = new Quadrost2[12];
			for (int c = 0; c < datist2.Count; c++)
			{ //METTO I DATI IN UNA STRUTTURA A ROTTURE
				temporaryST2[c1] = datist2[c];
				if (c1 == 11)
				{
					datist2_array.Add(temporaryST2);
					temporaryST2 = new Quadrost2[12];
					c1 = 0;
				}
				else
					c1++;
			}
			if (datist2.Count % 12 != 0)
				datist2_array.Add(temporaryST2);
			while (c1 < 12)
			{ //riempio colla blank
				temporaryST2[c1] = new Quadrost2();
				c1++;
			}
			// This evens out the page counts so that datist2_array[c] exists for every c. For
			// example, 14 ST rows make 2 pages and 5 ST2 rows make 1 page, so one all-blank ST2
			// page is added. The array is added first and filled afterwards, and the fill still
			// reaches it because the list holds the same array.
			while (datist_array.Count > datist2_array.Count)
			{ //scodo 
				temporaryST2 = new Quadrost2[12];
				datist2_array.Add(temporaryST2);
				for (int g = 0; g < 12; g++)
				{ //riempio colla blank
					temporaryST2[g] = new Quadrost2();
				}
			}
			// This is the mirror case. An empty datist with a non-empty datist2 gets one all-blank
			// ST page for each ST2 page.
			while (datist2_array.Count > datist_array.Count)
			{ //scodo 
				temporaryST = new Quadrost[12];
				datist_array.Add(temporaryST);
				for (int g = 0; g < 12; g++)
				{ //riempio colla blank
					temporaryST[g] = new Quadrost();
				}
			}
			// c + 1 is printed as the page number on both templates, so the ST page and the ST2
			// page of one pair share a number.
			for (int c = 0; c < datist_array.Count; c++)
			{  //struttura normale
				// Slot 0 is printed at the fixed rows 16 and 19. Slots 1 to 11 are placed by the
				// row formula in the loop below.
				Quadrost currentST = datist_array[c][0];
				pdfst = new ClonePdf("QUADROST" + AnnoModello.ToString());
				pdfst2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
				//ANAGRAFICA
				pdfst.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
				pdfst.AggiuntiTesto(57, 10, scrivalternato((c + 1).ToString(), 2));
				// Only when idestinto has a value is a further tax code fetched through provider
				// and printed at column 42, row 13. The ST2 page of the pair never shows it.
				if (idestinto.HasValue)
					pdfst.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
				//fine anagrafica
				pdfst.AggiuntiTesto(18, 16, formattavalore(currentST.MeseRiferimento, 2));
				pdfst.AggiuntiTesto(22, 16, formattavalore(currentST.AnnoRiferimento, 2));
				pdfst.AggiuntiTesto(27, 16, formattavalore(currentST.RitenuteOperate, 8));
				pdfst.AggiuntiTesto(38, 16, formattavalore(currentST.CreditiUtilizzati, 8));
				pdfst.AggiuntiTesto(49, 16, formattavalore(currentST.ImportoVersato, 8));
				pdfst.AggiuntiTesto(18, 19, formattavalore(currentST.Interessi, 8));
				pdfst.AggiuntiTesto(28, 19, formattavalore(currentST.swRavvedimento));
				pdfst.AggiuntiTesto(32, 19, currentST.Note);
				pdfst.AggiuntiTesto(43, 19, currentST.CodiceTributo);
				pdfst.AggiuntiTesto(49, 19, formattavalore(currentST.DataVersamento));

				for (int d = 1; d < 12; d++)
				{
					currentST = datist_array[c][d];
					// The formula works out to 17 + 4d, and the second line of each slot goes two
					// rows lower. For d = 1 this gives rows 21 and 23, and for d = 11 it gives
					// rows 61 and 63. The gap from slot 0 (row 16) to slot 1 is 5 rows, while
					// later slots are 4 rows apart.
					int riga = 20 + (d * 4) - 3;
					pdfst.AggiuntiTesto(18, riga, formattavalore(currentST.MeseRiferimento, 2));
					pdfst.AggiuntiTesto(22, riga, formattavalore(currentST.AnnoRiferimento, 2));
					pdfst.AggiuntiTesto(27, riga, formattavalore(currentST.RitenuteOperate, 8));
					pdfst.AggiuntiTesto(38, riga, formattavalore(currentST.CreditiUtilizzati, 8));
					pdfst.AggiuntiTesto(49, riga, formattavalore(currentST.ImportoVersato, 8));
					pdfst.AggiuntiTesto(18, riga + 2, formattavalore(currentST.Interessi, 8));
					pdfst.AggiuntiTesto(28, riga + 2, formattavalore(currentST.swRavvedimento));
					pdfst.AggiuntiTesto(32, riga + 2, currentST.Note);
					pdfst.AggiuntiTesto(43, riga + 2, currentST.CodiceTributo);
					pdfst.AggiuntiTesto(49, riga + 2, formattavalore(currentST.DataVersamento));
				}

				// The ST page is appended before the ST2 page with the same index, so the merged
				// document alternates between ST and ST2 pages.
				pdf.AggiungiPdf(pdfst.StreamPdf());
				Quadrost2 currentST2 = datist2_array[c][0];
				pdfst2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
				//ANAGRAFICA
				pdfst2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
				pdfst2.AggiuntiTesto(68, 3, scrivalternato((c + 1).ToString(), 2));
				//fine anagrafica
				pdfst2.AggiuntiTesto(18, 7, formattavalore(currentST2.MeseRiferimento, 2));
				pdfst2.AggiuntiTesto(22, 7, formattavalore(currentST2.AnnoRiferimento, 2));
				pdfst2.AggiuntiTesto(27, 7, formattavalore(currentST2.TrattenuteEffettutate, 8));
				pdfst2.AggiuntiTesto(38, 7, formattavalore(currentST2.CreditiScomputo, 8));
				pdfst2.AggiuntiTesto(49, 7, formattavalore(currentST2.ImportoVersato, 8));
				pdfst2.AggiuntiTesto(18, 10, formattavalore(currentST2.Interessi, 8));
				pdfst2.AggiuntiTesto(28, 10, formattavalore(currentST2.swRavvedimento));
				pdfst2.AggiuntiTesto(32, 10, currentST2.Note);
				pdfst2.AggiuntiTesto(43, 10, currentST2.CodiceTributo);
				// Each ST2 row has an extra CodiceRegione cell at column 50. This pushes the
				// payment date to column 55, where the ST page has it at 49.
				pdfst2.AggiuntiTesto(50, 10, currentST2.CodiceRegione);
				pdfst2.AggiuntiTesto(55, 10, formattavalore(currentST2.DataVersamento));

				for (int d = 1; d < 12; d++)
				{
					currentST2 = datist2_array[c][d];
					// The formula works out to 8 + 4d. For d = 1 this gives rows 12 and 14, and
					// for d = 11 it gives rows 52 and 54, while slot 0 is at rows 7 and 10.
					int riga = 11 + (d * 4) - 3;

					pdfst2.AggiuntiTesto(18, riga, formattavalore(currentST2.MeseRiferimento, 2));
					pdfst2.AggiuntiTesto(22, riga, formattavalore(currentST2.AnnoRiferimento, 2));
					pdfst2.AggiuntiTesto(27, riga, formattavalore(currentST2.TrattenuteEffettutate, 8));
					pdfst2.AggiuntiTesto(38, riga, formattavalore(currentST2.CreditiScomputo, 8));
					pdfst2.AggiuntiTesto(49, riga, formattavalore(currentST2.ImportoVersato, 8));
					pdfst2.AggiuntiTesto(18, riga + 2, formattavalore(currentST2.Interessi, 8));
					pdfst2.AggiuntiTesto(28, riga + 2, formattavalore(currentST2.swRavvedimento));
					pdfst2.AggiuntiTesto(32, riga + 2, currentST2.Note);
					pdfst2.AggiuntiTesto(43, riga + 2, currentST2.CodiceTributo);
					pdfst2.AggiuntiTesto(50, riga + 2, currentST2.CodiceRegione);
					pdfst2.AggiuntiTesto(55, riga + 2, formattavalore(currentST2.DataVersamento));


				}
				pdf.AggiungiPdf(pdfst2.StreamPdf());
			}
		}
		/// <summary>
		/// Uses the same 12-rows-per-page chunking as ST, but for a single list with no paired
		/// template. A null or empty list adds nothing to pdf.
		/// </summary>
		void stampaSV2020(MergePdf pdf, Aziende aziendadastampare, System.Collections.ObjectModel.ObservableCollection<Quadrosv> datisv, int? idestinto)
		{

			if (datisv == null || datisv.Count == 0)
				return;
			ObservableCollection<Quadrosv[]> datisv_array = new ObservableCollection<Quadrosv[]>();
			int c1 = 0;
			Quadrosv[] temporaryV1 = new Quadrosv[12];
			for (int c = 0; c < datisv.Count; c++)
			{ //METTO I DATI IN UNA STRUTTURA A ROTTURE
				temporaryV1[c1] = datisv[c];
				if (c1 == 11)
				{
					datisv_array.Add(temporaryV1);
					temporaryV1 = new Quadrosv[12];
					c1 = 0;
				}
				else
					c1++;
			}
			// As in stampaST2020, the partial array is added before its empty slots are padded.
			// Padding works on the same array reference, and when the count is a multiple of 12 it
			// only touches an array that is never added.
			if (datisv.Count % 12 != 0)
				datisv_array.Add(temporaryV1);
			while (c1 < 12)
			{ //riempio colla blank
				temporaryV1[c1] = new Quadrosv();
				c1++;
			}
			for (int c = 0; c < datisv_array.Count; c++)
			{
				// The grid positions and the 17 + 4d row formula match the ST page. Only the
				// amount fields differ: TrattenuteEffettutate and CreditiScomputo take the places
				// of RitenuteOperate and CreditiUtilizzati.
				Quadrosv current = datisv_array[c][0];
				ClonePdf pdfsv = new ClonePdf("QUADROSV" + AnnoModello.ToString());
				pdfsv.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
				pdfsv.AggiuntiTesto(57, 10, scrivalternato((c + 1).ToString(), 2));
				// As on the ST page, the extra tax code from provider is printed only when
				// idestinto has a value.
				if (idestinto.HasValue)
					pdfsv.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
				pdfsv.AggiuntiTesto(18, 16, formattavalore(current.MeseRiferimento, 2));
				pdfsv.AggiuntiTesto(22, 16, formattavalore(current.AnnoRiferimento, 2));
				pdfsv.AggiuntiTesto(27, 16, formattavalore(current.TrattenuteEffettutate, 8));
				pdfsv.AggiuntiTesto(38, 16, formattavalore(current.CreditiScomputo, 8));
				pdfsv.AggiuntiTesto(49, 16, formattavalore(current.ImportoVersato, 8));
				pdfsv.AggiuntiTesto(18, 19, formattavalore(current.Interessi, 8));
				pdfsv.AggiuntiTesto(28, 19, formattavalore(current.swRavvedimento));
				pdfsv.AggiuntiTesto(32, 19, current.Note);
				pdfsv.AggiuntiTesto(43, 19, current.CodiceTributo);
				pdfsv.AggiuntiTesto(49, 19, formattavalore(current.DataVersamento));
				for (int d = 1; d < 12; d++)
				{
					current = datisv_array[c][d];
					int riga = 20 + (d * 4) - 3;
					pdfsv.AggiuntiTesto(18, riga, formattavalore(current.MeseRiferimento, 2));
					pdfsv.AggiuntiTesto(22, riga, formattavalore(current.AnnoRiferimento, 2));
					pdfsv.AggiuntiTesto(27, riga, formattavalore(current.TrattenuteEffettutate, 8));
					pdfsv.AggiuntiTesto(38, riga, formattavalore(current.CreditiScomputo, 8));
					pdfsv.AggiuntiTesto(49, riga, formattavalore(current.ImportoVersato, 8));
					pdfsv.AggiuntiTesto(18, riga + 2, formattavalore(current.Interessi, 8));
					pdfsv.AggiuntiTesto(28, riga + 2, formattavalore(current.swRavvedimento));
					pdfsv.AggiuntiTesto(32, riga + 2, current.Note);
					pdfsv.AggiuntiTesto(43, riga + 2, current.CodiceTributo);
					pdfsv.AggiuntiTesto(49, riga + 2, formattavalore(current.DataVersamento));
				}
				// Each SV page is appended as soon as it is built, in page order.
				pdf.AggiungiPdf(pdfsv.StreamPdf());
			}
		}
		/// <summary>
		/// Prints exactly one page from the testatasx header fields. There is no null or empty
		/// check, so a null testatasx or aziendadastampare throws a NullReferenceException when its
		/// first field is read.
		/// </summary>
		void stampaSX2020(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
		{ //SX non ha ststrutturazione in n righe
			ClonePdf pdfsx = new ClonePdf("QUADROSX" + AnnoModello.ToString());
			int c = 1;
			pdfsx.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
			// The page number is always 1 because SX has only one page. Bridator column is 58, one more
			// than on ST and SV.
			pdfsx.AggiuntiTesto(58, 10, scrivalternato(c.ToString(), 2));

			// Each cell takes one header field, and the rows run from 15 to 36.
			pdfsx.AggiuntiTesto(21, 15, formattavalore(testatasx.SX001001, 8));
			pdfsx.AggiuntiTesto(31, 15, formattavalore(testatasx.SX001002, 8));
			pdfsx.AggiuntiTesto(41, 15, formattavalore(testatasx.SX001003, 8));
			pdfsx.AggiuntiTesto(51, 15, formattavalore(testatasx.SX001004, 8));
			pdfsx.AggiuntiTesto(61, 15, formattavalore(testatasx.SX001005, 8));
			pdfsx.AggiuntiTesto(21, 18, formattavalore(testatasx.SX002001, 8));
			pdfsx.AggiuntiTesto(31, 18, formattavalore(testatasx.SX002002, 8));
			pdfsx.AggiuntiTesto(21, 21, formattavalore(testatasx.SX003001, 8));
			pdfsx.AggiuntiTesto(31, 21, formattavalore(testatasx.SX003002, 8));
			pdfsx.AggiuntiTesto(41, 21, formattavalore(testatasx.SX003003, 8));
			pdfsx.AggiuntiTesto(51, 21, formattavalore(testatasx.SX003004, 8));
			pdfsx.AggiuntiTesto(61, 21, formattavalore(testatasx.SX003005, 8));
			// These cells, and the ones at lines 26 and 27, are the only ones printed with the
			// extra position and flag arguments. Each one takes bridator own value, so changing one
			// does not move the others.
			pdfsx.AggiuntiTesto(21, 24, formattavalore(testatasx.SX004001, 8), 2f, 0f, false);
			pdfsx.AggiuntiTesto(29, 24, formattavalore(testatasx.SX004002, 8), 2f, 0f, false);
			pdfsx.AggiuntiTesto(37, 24, formattavalore(testatasx.SX004003, 8), 3f, 0f, false);
			pdfsx.AggiuntiTesto(45, 24, formattavalore(testatasx.SX004004, 8), -2f, 0f, false);
			pdfsx.AggiuntiTesto(53, 24, formattavalore(testatasx.SX004005, 8), -3f, 0f, false);
			pdfsx.AggiuntiTesto(62, 24, formattavalore(testatasx.SX004006, 8), -3f, 0f, false);
			// These three cells use the one-argument formattavalore, the same form the ST and SV
			// pages use for their sw flags.
			pdfsx.AggiuntiTesto(25, 25, formattavalore(testatasx.SX031001));
			pdfsx.AggiuntiTesto(34, 25, formattavalore(testatasx.SX031002));
			pdfsx.AggiuntiTesto(43, 25, formattavalore(testatasx.SX031003));
			pdfsx.AggiuntiTesto(54, 26, formattavalore(testatasx.SX032001, 8), 2f, 0f, false);
			pdfsx.AggiuntiTesto(64, 26, formattavalore(testatasx.SX032002, 8), -3f, 0f, false);
			pdfsx.AggiuntiTesto(54, 27, formattavalore(testatasx.SX033001, 8), 2f, 0f, false);
			pdfsx.AggiuntiTesto(64, 27, formattavalore(testatasx.SX033002, 8), -3f, 0f, false);
			pdfsx.AggiuntiTesto(31, 30, formattavalore(testatasx.SX035001, 8));
			pdfsx.AggiuntiTesto(42, 30, formattavalore(testatasx.SX035002, 8));
			pdfsx.AggiuntiTesto(63, 30, formattavalore(testatasx.SX035003, 8));
			pdfsx.AggiuntiTesto(31, 34, formattavalore(testatasx.SX037001, 8));
			pdfsx.AggiuntiTesto(42, 34, formattavalore(testatasx.SX037002, 8));
			pdfsx.AggiuntiTesto(52, 34, formattavalore(testatasx.SX037003, 8));
			pdfsx.AggiuntiTesto(63, 34, formattavalore(testatasx.SX037004, 8));
			pdfsx.AggiuntiTesto(63, 36, formattavalore(testatasx.SX037006, 8));
			// Row 63 is the only row printed below row 36 on this page.
			pdfsx.AggiuntiTesto(27, 63, formattavalore(testatasx.SX047001, 8));
			pdfsx.AggiuntiTesto(36, 63, formattavalore(testatasx.SX047002, 8));
			pdfsx.AggiuntiTesto(45, 63, formattavalore(testatasx.SX047003, 8));
			pdfsx.AggiuntiTesto(54, 63, formattavalore(testatasx.SX047004, 8));
			pdfsx.AggiuntiTesto(63, 63, formattavalore(testatasx.SX047005, 8));
			// The page is appended even when every header value is empty, because nothing here
			// checks for that.
			pdf.AggiungiPdf(pdfsx.StreamPdf());

		}
	}
}
