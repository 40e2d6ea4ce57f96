/*
 * Fills the 2023 annual declaration pages by copying named PDF templates through ClonePdf and
 * writing values at fixed position pairs with AggiuntiTesto. StampaCULA2023 fills one
 * self-employment page from a detail row and hands back the filled ClonePdf without streaming it.
 * stampaST2023 and stampaSV2023 split their row lists into chunks of twelve, fill one page per
 * chunk and append each page to the given MergePdf as soon as it is done. Numeric and date fields
 * pass through formattavalore and some header codes through scrivalternato, both helpers of the
 * class. The ST and SV template names take the year from AnnoModello, while the self-employment
 * template name hard-codes 2023.
 */
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System.Collections.ObjectModel;

namespace DichiarazioniAnnuali.VVModel;

public partial class DichiarazioniAnnualiVVM : ZENRELORModel
{
	/// <summary>
	/// Builds one self-employment income page for a single recipient and detail row. The short
	/// layout starts bridator value rows one unit lower than the ordinary layout. It skips the block of
	/// amounts from before the bankruptcy, the curator and the other entity, and it places the
	/// debtor and expropriation rows higher on the page. The caller is responsible for adding the
	/// page to a merged document.
	/// </summary>
	private ClonePdf StampaCULA2023(PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)
	{
		int num = 2023;
		// The template name is built from the layout and the fixed year, so each layout and year
		// needs bridator own template.
		string nomefilepdf = "CULA" + (swsintetica ? "SINTETICA" : "ORDINARIA") + num;
		// With swsintetica true the template requested is CULASINTETICA2023; otherwise it is
		// CULAORDINARIA2023.
		ClonePdf clonePdf = new ClonePdf(nomefilepdf);
		// Recipient tax code, row number and causale are written at the same positions in both
		// layouts, so they sit outside the branch.
		clonePdf.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
		clonePdf.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
		clonePdf.AggiuntiTesto(17, 10, dettagliola.Causale);
		// In the short layout the second argument steps by three for each block of amounts (13,
		// 16, … 40), while the first argument repeats the columns 23, 41 and 58 across those
		// blocks.
		if (swsintetica)
		{
			clonePdf.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
			clonePdf.AggiuntiTesto(29, 13, formattavalore(dettagliola.swAnticipazione));
			clonePdf.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo, 10));
			clonePdf.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
			clonePdf.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
			clonePdf.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
			clonePdf.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
			clonePdf.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
			clonePdf.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
			clonePdf.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
			clonePdf.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
			clonePdf.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
			clonePdf.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
			clonePdf.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
			clonePdf.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
			clonePdf.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
			clonePdf.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
			clonePdf.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
			clonePdf.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
			clonePdf.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));
			// Entity tax code and name, company code and category are written as plain text,
			// without going through formattavalore.
			clonePdf.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
			clonePdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
			clonePdf.AggiuntiTesto(24, 34, dettagliola.CodiceAzienda);
			clonePdf.AggiuntiTesto(41, 34, dettagliola.Categoria);
			clonePdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
			clonePdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
			clonePdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
			clonePdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
			clonePdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
			clonePdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
			// Two debtor lines of four fields each come next, at 44 and 46, then two lines of
			// expropriation and interest amounts at 50 and 53.
			clonePdf.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
			clonePdf.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
			clonePdf.AggiuntiTesto(49, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
			clonePdf.AggiuntiTesto(59, 44, formattavalore(dettagliola.NonTassateDebitore1, 10));
			clonePdf.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
			clonePdf.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
			clonePdf.AggiuntiTesto(49, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
			clonePdf.AggiuntiTesto(59, 46, formattavalore(dettagliola.NonTassateDebitore2, 10));
			clonePdf.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
			clonePdf.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
			clonePdf.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
			clonePdf.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
			clonePdf.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
			clonePdf.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
			clonePdf.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
			clonePdf.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
		}
		else
		{
			// The ordinary layout uses the same fields and columns as the short one up to the
			// contributions block at 42, then continues with blocks of its own.
			clonePdf.AggiuntiTesto(21, 12, formattavalore(dettagliola.Anno, 4));
			clonePdf.AggiuntiTesto(29, 12, formattavalore(dettagliola.swAnticipazione));
			clonePdf.AggiuntiTesto(41, 12, formattavalore(dettagliola.AmmontareLordo, 10));
			clonePdf.AggiuntiTesto(58, 12, formattavalore(dettagliola.SommeNonSoggette, 10));
			clonePdf.AggiuntiTesto(17, 15, formattavalore(dettagliola.Codice, 1));
			clonePdf.AggiuntiTesto(23, 15, formattavalore(dettagliola.AltreNonSoggette, 10));
			clonePdf.AggiuntiTesto(41, 15, formattavalore(dettagliola.Imponibile, 10));
			clonePdf.AggiuntiTesto(58, 15, formattavalore(dettagliola.RitenuteAcconto, 10));
			clonePdf.AggiuntiTesto(23, 18, formattavalore(dettagliola.RitenuteImposta, 10));
			clonePdf.AggiuntiTesto(41, 18, formattavalore(dettagliola.RitenuteSospese, 10));
			clonePdf.AggiuntiTesto(58, 18, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
			clonePdf.AggiuntiTesto(23, 21, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
			clonePdf.AggiuntiTesto(41, 21, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
			clonePdf.AggiuntiTesto(58, 21, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
			clonePdf.AggiuntiTesto(23, 24, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
			clonePdf.AggiuntiTesto(41, 24, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
			clonePdf.AggiuntiTesto(58, 24, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
			clonePdf.AggiuntiTesto(23, 27, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
			clonePdf.AggiuntiTesto(41, 27, formattavalore(dettagliola.SpeseRimborsate, 10));
			clonePdf.AggiuntiTesto(58, 27, formattavalore(dettagliola.RitenuteRimborsate, 10));
			clonePdf.AggiuntiTesto(21, 33, dettagliola.CodiceFiscaleEnte);
			clonePdf.AggiuntiTesto(39, 33, dettagliola.DenominazioneEnte);
			clonePdf.AggiuntiTesto(24, 36, dettagliola.CodiceAzienda);
			clonePdf.AggiuntiTesto(41, 36, dettagliola.Categoria);
			clonePdf.AggiuntiTesto(23, 39, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
			clonePdf.AggiuntiTesto(41, 39, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
			clonePdf.AggiuntiTesto(58, 39, formattavalore(dettagliola.swAltriContributi));
			clonePdf.AggiuntiTesto(23, 42, formattavalore(dettagliola.ImportoAltriContributi, 10));
			clonePdf.AggiuntiTesto(41, 42, formattavalore(dettagliola.ContributiDovuti, 10));
			clonePdf.AggiuntiTesto(58, 42, formattavalore(dettagliola.ContributiVersati, 10));
			// These bankruptcy, curator and other-entity amounts, plus the three tax codes at 56,
			// exist only in this branch, which is why the debtor lines land at 59 and 61 and the
			// expropriation lines at 65 to 68.
			clonePdf.AggiuntiTesto(23, 45, formattavalore(dettagliola.SommePreFallimento, 10));
			clonePdf.AggiuntiTesto(41, 45, formattavalore(dettagliola.SommeCuratore, 10));
			clonePdf.AggiuntiTesto(41, 47, dettagliola.CodiceFiscaleAltro);
			clonePdf.AggiuntiTesto(58, 47, formattavalore(dettagliola.ImponibileAltro, 10));
			clonePdf.AggiuntiTesto(23, 49, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
			clonePdf.AggiuntiTesto(41, 49, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
			clonePdf.AggiuntiTesto(58, 49, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
			clonePdf.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
			clonePdf.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
			clonePdf.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
			clonePdf.AggiuntiTesto(23, 53, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
			clonePdf.AggiuntiTesto(41, 53, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
			clonePdf.AggiuntiTesto(58, 53, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
			clonePdf.AggiuntiTesto(22, 56, dettagliola.CodiceFiscale1);
			clonePdf.AggiuntiTesto(39, 56, dettagliola.CodiceFiscale2);
			clonePdf.AggiuntiTesto(58, 56, dettagliola.CodiceFiscale3);
			clonePdf.AggiuntiTesto(18, 59, dettagliola.CodiceFiscaleDebitore1);
			clonePdf.AggiuntiTesto(35, 59, formattavalore(dettagliola.SommeDebitore1, 10));
			clonePdf.AggiuntiTesto(49, 59, formattavalore(dettagliola.RitenuteDebitore1, 10));
			clonePdf.AggiuntiTesto(59, 59, formattavalore(dettagliola.NonTassateDebitore1, 10));
			clonePdf.AggiuntiTesto(18, 61, dettagliola.CodiceFiscaleDebitore2);
			clonePdf.AggiuntiTesto(35, 61, formattavalore(dettagliola.SommeDebitore2, 10));
			clonePdf.AggiuntiTesto(49, 61, formattavalore(dettagliola.RitenuteDebitore2, 10));
			clonePdf.AggiuntiTesto(59, 61, formattavalore(dettagliola.NonTassateDebitore2, 10));
			clonePdf.AggiuntiTesto(19, 65, formattavalore(dettagliola.EsproprioSomme1, 10));
			clonePdf.AggiuntiTesto(31, 65, formattavalore(dettagliola.EsproprioRitenute1, 10));
			clonePdf.AggiuntiTesto(49, 65, formattavalore(dettagliola.InteressiSomme1, 10));
			clonePdf.AggiuntiTesto(61, 66, formattavalore(dettagliola.InteressiRitenute1, 10));
			clonePdf.AggiuntiTesto(19, 68, formattavalore(dettagliola.EsproprioSomme2, 10));
			clonePdf.AggiuntiTesto(31, 68, formattavalore(dettagliola.EsproprioRitenute2, 10));
			clonePdf.AggiuntiTesto(49, 68, formattavalore(dettagliola.InteressiSomme2, 10));
			clonePdf.AggiuntiTesto(61, 68, formattavalore(dettagliola.InteressiRitenute2, 10));
		}
		return clonePdf;
	}

	/// <summary>
	/// Prints withholding rows (Quadrost) and surcharge rows (Quadrost2) as paired pages of twelve
	/// rows each, appending them to pdf as ST page 1, ST2 page 1, ST page 2, ST2 page 2, and so on.
	/// </summary>
	private void stampaST2023(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrost> datist, ObservableCollection<Quadrost2> datist2, int? idestinto)
	{
		// A null list on one side is replaced by an empty one so both can be chunked the same way;
		// nothing is printed when neither list has any rows.
		if (datist == null && datist2 == null) return;
		if (datist == null && datist2 != null) datist = new ObservableCollection<Quadrost>();
		if (datist != null && datist2 == null) datist2 = new ObservableCollection<Quadrost2>();
		if (datist.Count == 0 && datist2.Count == 0) return;
		ClonePdf clonePdf = new ClonePdf("QUADROST" + AnnoModello.ToString());
		ClonePdf clonePdf2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
		ObservableCollection<Quadrost[]> observableCollection = new ObservableCollection<Quadrost[]>();
		ObservableCollection<Quadrost2[]> observableCollection2 = new ObservableCollection<Quadrost2[]>();
		// num is the next free slot in the current 12-slot array; once slot 11 is filled, the
		// array is stored and a fresh one is started, so full chunks are added inside the loop.
		int num = 0;
		Quadrost[] array = new Quadrost[12];
		for (int i = 0; i < datist.Count; i++)
		{
			array[num] = datist[i];
			if (num == 11)
			{
				observableCollection.Add(array);
				array = new Quadrost[12];
				num = 0;
			}
			else
			{
				num++;
			}
		}
		// A trailing partial array is added before its free slots are padded; the padding still
		// shows in it because the stored chunk and array are the same object. For 13 rows this
		// gives one full chunk, then a second chunk with row 13 in slot 0 and blanks in slots 1 to
		// 11.
		if (datist.Count % 12 != 0) observableCollection.Add(array);
		// Filling every slot from num onward with a new Quadrost keeps null elements out of the
		// printing loop. When the count is a multiple of twelve, num is 0 and this fills a fresh
		// array that was never added, so the output does not change.
		while (num < 12)
		{
			array[num] = new Quadrost();
			num++;
		}
		// The second list is chunked the same way, with num restarted at zero.
		num = 0;
		Quadrost2[] array2 = new Quadrost2[12];
		for (int j = 0; j < datist2.Count; j++)
		{
			array2[num] = datist2[j];
			if (num == 11)
			{
				observableCollection2.Add(array2);
				array2 = new Quadrost2[12];
				num = 0;
			}
			else
			{
				num++;
			}
		}
		if (datist2.Count % 12 != 0) observableCollection2.Add(array2);
		while (num < 12)
		{
			array2[num] = new Quadrost2();
			num++;
		}
		// The shorter chunk list is extended with all-blank chunks so the printing loop can index
		// both lists with the same m. Example: 13 ST rows and 3 ST2 rows give 2 and 1 chunks, so
		// one blank ST2 chunk is added and four pages are printed, the last one empty.
		while (observableCollection.Count > observableCollection2.Count)
		{
			array2 = new Quadrost2[12];
			observableCollection2.Add(array2);
			for (int k = 0; k < 12; k++)
			{
				array2[k] = new Quadrost2();
			}
		}
		// At most one of these balancing loops adds anything, because after the first one the two
		// counts are equal.
		while (observableCollection2.Count > observableCollection.Count)
		{
			array = new Quadrost[12];
			observableCollection.Add(array);
			for (int l = 0; l < 12; l++)
			{
				array[l] = new Quadrost();
			}
		}
		// For each chunk index, the withholding page is appended before bridator matching surcharge
		// page, so the merged document alternates between the two forms.
		for (int m = 0; m < observableCollection.Count; m++)
		{
			// Slot 0 of each chunk is written at fixed positions, 16 and 19, rather than through
			// the formula used for slots 1 to 11.
			Quadrost quadrost = observableCollection[m][0];
			clonePdf = new ClonePdf("QUADROST" + AnnoModello.ToString());
			clonePdf2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
			// On this page the company tax code goes through scrivalternato, but on the ST2 page
			// header it is written as it is.
			clonePdf.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
			// The module number is the 1-based chunk index m + 1, so the paired ST and ST2 pages
			// carry the same number.
			clonePdf.AggiuntiTesto(57, 10, scrivalternato((m + 1).ToString(), 2));
			// The extra tax code is fetched from provider only when idestinto has a value, and the
			// ST2 page never carries it.
			if (idestinto.HasValue)
				clonePdf.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
			clonePdf.AggiuntiTesto(18, 16, formattavalore(quadrost.MeseRiferimento, 2));
			clonePdf.AggiuntiTesto(22, 16, formattavalore(quadrost.AnnoRiferimento, 2));
			clonePdf.AggiuntiTesto(27, 16, formattavalore(quadrost.RitenuteOperate, 8));
			clonePdf.AggiuntiTesto(38, 16, formattavalore(quadrost.CreditiUtilizzati, 8));
			clonePdf.AggiuntiTesto(49, 16, formattavalore(quadrost.ImportoVersato, 8));
			clonePdf.AggiuntiTesto(60, 16, formattavalore(quadrost.Interessi, 8));
			clonePdf.AggiuntiTesto(18, 19, formattavalore(quadrost.swRavvedimento));
			clonePdf.AggiuntiTesto(22, 19, quadrost.Note);
			clonePdf.AggiuntiTesto(33, 19, quadrost.CodiceTributo);
			clonePdf.AggiuntiTesto(40, 19, formattavalore(quadrost.DataVersamento));
			clonePdf.AggiuntiTesto(53, 19, quadrost.NotaSospensioneCovid);
			clonePdf.AggiuntiTesto(58, 19, formattavalore(quadrost.ImportoSospensioneCovid, 8));
			for (int i2 = 1; i2 < 12; i2++)
			{
				quadrost = observableCollection[m][i2];
				// Each further slot takes four positions: for i2 = 1 the first line is at 21 and
				// the second at 23; for i2 = 11 they are at 61 and 63.
				int num4 = 20 + i2 * 4 - 3;
				clonePdf.AggiuntiTesto(18, num4, formattavalore(quadrost.MeseRiferimento, 2));
				clonePdf.AggiuntiTesto(22, num4, formattavalore(quadrost.AnnoRiferimento, 2));
				clonePdf.AggiuntiTesto(27, num4, formattavalore(quadrost.RitenuteOperate, 8));
				clonePdf.AggiuntiTesto(38, num4, formattavalore(quadrost.CreditiUtilizzati, 8));
				clonePdf.AggiuntiTesto(49, num4, formattavalore(quadrost.ImportoVersato, 8));
				clonePdf.AggiuntiTesto(60, num4, formattavalore(quadrost.Interessi, 8));
				clonePdf.AggiuntiTesto(18, num4 + 2, formattavalore(quadrost.swRavvedimento));
				clonePdf.AggiuntiTesto(22, num4 + 2, quadrost.Note);
				clonePdf.AggiuntiTesto(33, num4 + 2, quadrost.CodiceTributo);
				clonePdf.AggiuntiTesto(40, num4 + 2, formattavalore(quadrost.DataVersamento));
				clonePdf.AggiuntiTesto(53, num4 + 2, quadrost.NotaSospensioneCovid);
				clonePdf.AggiuntiTesto(58, num4 + 2, formattavalore(quadrost.ImportoSospensioneCovid, 8));
			}
			// The ST page is streamed into the merge before the ST2 page for the same chunk is
			// built, which gives the alternating order.
			pdf.AggiungiPdf(clonePdf.StreamPdf());
			Quadrost2 quadrost2 = observableCollection2[m][0];
			// On the ST2 page, slot 0 sits at positions 7 and 10.
			clonePdf2 = new ClonePdf("QUADROST2" + AnnoModello.ToString());
			clonePdf2.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
			clonePdf2.AggiuntiTesto(68, 3, scrivalternato((m + 1).ToString(), 2));
			clonePdf2.AggiuntiTesto(18, 7, formattavalore(quadrost2.MeseRiferimento, 2));
			clonePdf2.AggiuntiTesto(22, 7, formattavalore(quadrost2.AnnoRiferimento, 2));
			clonePdf2.AggiuntiTesto(27, 7, formattavalore(quadrost2.TrattenuteEffettutate, 8));
			clonePdf2.AggiuntiTesto(38, 7, formattavalore(quadrost2.CreditiScomputo, 8));
			clonePdf2.AggiuntiTesto(49, 7, formattavalore(quadrost2.ImportoVersato, 8));
			clonePdf2.AggiuntiTesto(60, 7, formattavalore(quadrost2.Interessi, 8));
			clonePdf2.AggiuntiTesto(18, 10, formattavalore(quadrost2.swRavvedimento));
			clonePdf2.AggiuntiTesto(22, 10, quadrost2.Note);
			clonePdf2.AggiuntiTesto(33, 10, quadrost2.CodiceTributo);
			// ST2 rows also carry a region code, so the payment date and the suspension fields sit
			// further right than on the ST page.
			clonePdf2.AggiuntiTesto(40, 10, quadrost2.CodiceRegione);
			clonePdf2.AggiuntiTesto(45, 10, formattavalore(quadrost2.DataVersamento));
			clonePdf2.AggiuntiTesto(57, 10, quadrost2.NotaSospensioneCovid);
			clonePdf2.AggiuntiTesto(60, 10, formattavalore(quadrost2.ImportoSospensioneCovid, 8));
			for (int i2 = 1; i2 < 12; i2++)
			{
				quadrost2 = observableCollection2[m][i2];
				// This formula starts lower than the ST one: i2 = 1 gives 12 and 14, and i2 = 11
				// gives 52 and 54.
				int num5 = 11 + i2 * 4 - 3;
				clonePdf2.AggiuntiTesto(18, num5, formattavalore(quadrost2.MeseRiferimento, 2));
				clonePdf2.AggiuntiTesto(22, num5, formattavalore(quadrost2.AnnoRiferimento, 2));
				clonePdf2.AggiuntiTesto(27, num5, formattavalore(quadrost2.TrattenuteEffettutate, 8));
				clonePdf2.AggiuntiTesto(38, num5, formattavalore(quadrost2.CreditiScomputo, 8));
				clonePdf2.AggiuntiTesto(49, num5, formattavalore(quadrost2.ImportoVersato, 8));
				clonePdf2.AggiuntiTesto(60, num5, formattavalore(quadrost2.Interessi, 8));
				clonePdf2.AggiuntiTesto(18, num5 + 2, formattavalore(quadrost2.swRavvedimento));
				clonePdf2.AggiuntiTesto(22, num5 + 2, quadrost2.Note);
				clonePdf2.AggiuntiTesto(33, num5 + 2, quadrost2.CodiceTributo);
				clonePdf2.AggiuntiTesto(40, num5 + 2, quadrost2.CodiceRegione);
				clonePdf2.AggiuntiTesto(45, num5 + 2, formattavalore(quadrost2.DataVersamento));
				clonePdf2.AggiuntiTesto(57, num5 + 2, quadrost2.NotaSospensioneCovid);
				clonePdf2.AggiuntiTesto(60, num5 + 2, formattavalore(quadrost2.ImportoSospensioneCovid, 8));
			}
			pdf.AggiungiPdf(clonePdf2.StreamPdf());
		}
	}

	/// <summary>
	/// Prints Quadrosv rows on QUADROSV pages of twelve rows each, one page per chunk. It uses the
	/// same chunking, padding and header handling as the ST pages of stampaST2023, but has no
	/// paired second form.
	/// </summary>
	private void stampaSV2023(MergePdf pdf, Aziende aziendadastampare, ObservableCollection<Quadrosv> datisv, int? idestinto)
	{
		// A null or empty list prints nothing; there is no second list to balance against.
		if (datisv == null) return;
		if (datisv.Count == 0) return;
		ObservableCollection<Quadrosv[]> observableCollection = new ObservableCollection<Quadrosv[]>();
		int num = 0;
		Quadrosv[] array = new Quadrosv[12];
		for (int i = 0; i < datisv.Count; i++)
		{
			array[num] = datisv[i];
			if (num == 11)
			{
				observableCollection.Add(array);
				array = new Quadrosv[12];
				num = 0;
			}
			else
			{
				num++;
			}
		}
		// As in stampaST2023, the partial last chunk is stored first and padded afterwards through
		// the shared array reference. For 25 rows this gives three pages, the last holding row 25
		// and eleven blank rows.
		if (datisv.Count % 12 != 0) observableCollection.Add(array);
		while (num < 12)
		{
			array[num] = new Quadrosv();
			num++;
		}
		for (int j = 0; j < observableCollection.Count; j++)
		{
			Quadrosv quadrosv = observableCollection[j][0];
			// A fresh template copy for each chunk keeps the text of each page separate.
			ClonePdf clonePdf = new ClonePdf("QUADROSV" + AnnoModello.ToString());
			clonePdf.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
			clonePdf.AggiuntiTesto(57, 10, scrivalternato((j + 1).ToString(), 2));
			if (idestinto.HasValue)
				clonePdf.AggiuntiTesto(42, 13, provider.GetCodiceFiscaleEstinto(idestinto));
			clonePdf.AggiuntiTesto(18, 16, formattavalore(quadrosv.MeseRiferimento, 2));
			clonePdf.AggiuntiTesto(22, 16, formattavalore(quadrosv.AnnoRiferimento, 2));
			clonePdf.AggiuntiTesto(27, 16, formattavalore(quadrosv.TrattenuteEffettutate, 8));
			clonePdf.AggiuntiTesto(38, 16, formattavalore(quadrosv.CreditiScomputo, 8));
			clonePdf.AggiuntiTesto(49, 16, formattavalore(quadrosv.ImportoVersato, 8));
			clonePdf.AggiuntiTesto(60, 16, formattavalore(quadrosv.Interessi, 8));
			clonePdf.AggiuntiTesto(18, 19, formattavalore(quadrosv.swRavvedimento));
			clonePdf.AggiuntiTesto(22, 19, quadrosv.Note);
			clonePdf.AggiuntiTesto(33, 19, quadrosv.CodiceTributo);
			clonePdf.AggiuntiTesto(40, 19, formattavalore(quadrosv.DataVersamento));
			// On this form the suspension note and amount sit at 52 and 57, one position left of
			// where the ST page puts them.
			clonePdf.AggiuntiTesto(52, 19, quadrosv.NotaSospensioneCovid);
			clonePdf.AggiuntiTesto(57, 19, formattavalore(quadrosv.ImportoSospensioneCovid, 8));
			for (int i2 = 1; i2 < 12; i2++)
			{
				quadrosv = observableCollection[j][i2];
				// This is the same formula as on the ST page; for example, slot i2 = 5 prints at
				// 37 and 39.
				int num2 = 20 + i2 * 4 - 3;
				clonePdf.AggiuntiTesto(18, num2, formattavalore(quadrosv.MeseRiferimento, 2));
				clonePdf.AggiuntiTesto(22, num2, formattavalore(quadrosv.AnnoRiferimento, 2));
				clonePdf.AggiuntiTesto(27, num2, formattavalore(quadrosv.TrattenuteEffettutate, 8));
				clonePdf.AggiuntiTesto(38, num2, formattavalore(quadrosv.CreditiScomputo, 8));
				clonePdf.AggiuntiTesto(49, num2, formattavalore(quadrosv.ImportoVersato, 8));
				clonePdf.AggiuntiTesto(60, num2, formattavalore(quadrosv.Interessi, 8));
				clonePdf.AggiuntiTesto(18, num2 + 2, formattavalore(quadrosv.swRavvedimento));
				clonePdf.AggiuntiTesto(22, num2 + 2, quadrosv.Note);
				clonePdf.AggiuntiTesto(33, num2 + 2, quadrosv.CodiceTributo);
				clonePdf.AggiuntiTesto(40, num2 + 2, formattavalore(quadrosv.DataVersamento));
				clonePdf.AggiuntiTesto(52, num2 + 2, quadrosv.NotaSospensioneCovid);
				clonePdf.AggiuntiTesto(57, num2 + 2, formattavalore(quadrosv.ImportoSospensioneCovid, 8));
			}
			// Each page is appended as soon as it is filled, so the pages follow chunk order.
			pdf.AggiungiPdf(clonePdf.StreamPdf());
		}
	}
}
