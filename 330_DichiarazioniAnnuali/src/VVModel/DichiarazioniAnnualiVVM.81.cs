/*
 * Prints the two-page frontispiece of the 770 form for one company and starts a 2025 CU correction
 * run. StampaFrontespizio2018 reads the frontispiece row, the officer's personal data and the
 * company's personal data from provider. It then writes each value at a fixed grid position on a
 * ClonePdf built from "FRONTESPIZIO" plus AnnoModello. Finally it appends that PDF's stream to the
 * caller's merged Pdf770, so the frontispiece lands after whatever the caller added before.
 * CorrezioneIntegrativa25 sets a status text and hands the whole view model to provider.
 */
using System.Windows.Controls;
using System.Linq;
using Controlli;
using ControlliTelematici;
using GestioneAnagrafica.BusinessLogic;
using GestioneAnagrafica.BusinessObject;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.MasterObject;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ViewModel;
using Libreria;
using Libreria.Model;
using LibreriaPDF;
using Microsoft.EntityFrameworkCore;


namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// STAMPA FRONTESPIZIO 2018
		/// </summary>
		private void StampaFrontespizio2018(MergePdf Pdf770, Aziende aziendadastampare)
		{
			// These locals start as null, so each of the null checks below is always true and
			// every record is always loaded from provider.
			DichiarazioniAnnuali.Model.Frontespizio770 rigafrontespizio = null;
			Anagrafica anagraficacarica = null;
			aziendecarichprinevani carica = null;
			DichiarazioniAnnuali.Model.AziendaStampa anagraficaazienda = null;

			ClonePdf Pdf = new ClonePdf("FRONTESPIZIO" + AnnoModello);

			Comuni Comune;
			string s = string.Empty;

			if (rigafrontespizio == null)
			{
				rigafrontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
				// An Id of 0 makes the method return before any page is started, so nothing at all
				// is appended to Pdf770 for this company.
				if (rigafrontespizio.Id == 0) return;
			}

			if (anagraficacarica == null)
			{
				// carica is filled only through this out parameter and is read later for the role
				// code and the bankruptcy and appointment dates.
				anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out carica, annoredditi);
			}

			if (anagraficaazienda == null) anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);

			Pdf.SpostamentoX = 4.0f;
			Pdf.NuovaPagina();

			//Codice fiscale dichiarante prima casella alta
			Pdf.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);

			// The == true tests print an X only for a true flag, so both false and a missing value
			// leave the box blank.
			if (rigafrontespizio.swCorrettivaTermini == true) Pdf.AggiuntiTesto(20, 6, "X");
			if (rigafrontespizio.swIntegrativa == true) Pdf.AggiuntiTesto(29, 6, "X");

			if (rigafrontespizio.EventiEccezionali.HasValue) Pdf.AggiuntiTesto(68, 6, rigafrontespizio.EventiEccezionali.Value.ToString());

			// For a natural person, surname, name, birthplace, birth date and sex are printed.
			// Otherwise only the company name goes in the same cell (16,9) where the surname would
			// be.
			if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
			{
				Pdf.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
				Pdf.AggiuntiTesto(46, 9, anagraficaazienda.Nome);

				// The birthplace is matched by cadastral code against ListaComuni. If nothing
				// matches, the town and its province code are both left blank.
				Comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);

				if (Comune != null)
				{
					Pdf.AggiuntiTesto(16, 12, Comune.Descrizione);
					Pdf.AggiuntiTesto(45, 12, Comune.CodiceAuto);
				}

				if (anagraficaazienda.DataNascita.HasValue) Pdf.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
				// Any Sesso other than "M", including an empty or null value, ticks the box at
				// column 69. The officer block further down ticks a box only for "M" or "F".
				if (anagraficaazienda.Sesso == "M") Pdf.AggiuntiTesto(65, 12, "X"); else Pdf.AggiuntiTesto(69, 12, "X");
			}
			else Pdf.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);

			Pdf.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);

			Pdf.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
			Pdf.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
			Pdf.AggiuntiTesto(16, 18, anagraficaazienda.Email);
			Pdf.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
			Pdf.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
			Pdf.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);
			Pdf.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
			Pdf.AggiuntiTesto(39, 25, carica.Carica.ToString());

			if (carica.DataAperturaFallimento.HasValue) Pdf.AggiuntiTesto(45, 25, carica.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
			if (carica.DataNomina.HasValue) Pdf.AggiuntiTesto(60, 25, carica.DataNomina.Value.ToString("dd MM yyyy"));

			Pdf.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
			Pdf.AggiuntiTesto(45, 28, anagraficacarica.Nome);

			if (anagraficacarica.Sesso == "M") Pdf.AggiuntiTesto(64, 28, "X");
			if (anagraficacarica.Sesso == "F") Pdf.AggiuntiTesto(69, 28, "X");

			// This format has two spaces before the year. For example, 5 March 1970 prints as "05
			// 03  1970", while the other dates print as "05 03 1970".
			if (anagraficacarica.DataNascita.HasValue) Pdf.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

			if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
			{
				// The officer's birthplace is looked up in ListaComuniNascita, not in the
				// ListaComuni list used for the company's own birthplace.
				Comuni comunenascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);

				Pdf.AggiuntiTesto(30, 31, comunenascita.Descrizione);
				Pdf.AggiuntiTesto(65, 31, comunenascita.CodiceAuto);
			}

			Pdf.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);
			Pdf.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);

			if (rigafrontespizio.swQuadroST == true) Pdf.AggiuntiTesto(58, 40, "X");
			if (rigafrontespizio.swQuadroSV == true) Pdf.AggiuntiTesto(62, 40, "X");
			if (rigafrontespizio.swQuadroSX == true) Pdf.AggiuntiTesto(65, 40, "X");
			if (rigafrontespizio.swQuadroSY == true) Pdf.AggiuntiTesto(69, 40, "X");

			if (rigafrontespizio.swDipendente == true) Pdf.AggiuntiTesto(16, 42, "X");
			if (rigafrontespizio.swAutonomo == true) Pdf.AggiuntiTesto(22, 42, "X");
			// Two identical rows follow, one per other subject. Each row has a tax code at column
			// 16 and five separate-return boxes at columns 41 to 68, on rows 45 and 47.
			Pdf.AggiuntiTesto(16, 45, rigafrontespizio.CodiceFiscaleAltroSoggetto);
			if (rigafrontespizio.swSeparataLD == true) Pdf.AggiuntiTesto(41, 45, "X");
			if (rigafrontespizio.swSeparataLA == true) Pdf.AggiuntiTesto(47, 45, "X");
			if (rigafrontespizio.swSeparataCapitali == true) Pdf.AggiuntiTesto(55, 45, "X");
			if (rigafrontespizio.swSeparataLocazioni == true) Pdf.AggiuntiTesto(62, 45, "X");
			if (rigafrontespizio.swSeparataAltre == true) Pdf.AggiuntiTesto(68, 45, "X");

			Pdf.AggiuntiTesto(16, 47, rigafrontespizio.CodiceFiscaleAltroSoggetto2);
			if (rigafrontespizio.swSeparataLD2 == true) Pdf.AggiuntiTesto(41, 47, "X");
			if (rigafrontespizio.swSeparataLA2 == true) Pdf.AggiuntiTesto(47, 47, "X");
			if (rigafrontespizio.swSeparataCapitali2 == true) Pdf.AggiuntiTesto(55, 47, "X");
			if (rigafrontespizio.swSeparataLocazioni2 == true) Pdf.AggiuntiTesto(62, 47, "X");
			if (rigafrontespizio.swSeparataAltre2 == true) Pdf.AggiuntiTesto(68, 47, "X");

			// When no submission type is stored, "1" is printed. For example, a null
			// TipologiaInvio gives "1", and a stored 2 gives "2".
			s = !rigafrontespizio.TipologiaInvio.HasValue ? "1" : rigafrontespizio.TipologiaInvio.Value.ToString();

			// These three left-column entries use the overload with two extra float arguments,
			// unlike every other call in this method.
			Pdf.AggiuntiTesto(8, 42, s.ToString(), 0.0f, 4.0f);
			if (rigafrontespizio.NonTrasmissioneQuadri.HasValue) Pdf.AggiuntiTesto(8, 47, rigafrontespizio.NonTrasmissioneQuadri.ToString(), 0.0f, 4.0f);
			if (rigafrontespizio.swAttestazione == true) Pdf.AggiuntiTesto(8, 52, "X", 0.0f, 4.0f);

			// Each auditor row prints only when bridator subject type has a value; the tax code alone
			// is never printed.
			if (rigafrontespizio.SoggettoRevisore1.HasValue)
			{
				Pdf.AggiuntiTesto(16, 53, rigafrontespizio.SoggettoRevisore1.ToString());
				Pdf.AggiuntiTesto(20, 53, rigafrontespizio.CodiceFiscaleRevisore1);
			}

			if (rigafrontespizio.SoggettoRevisore2.HasValue)
			{
				Pdf.AggiuntiTesto(16, 55, rigafrontespizio.SoggettoRevisore2.ToString());
				Pdf.AggiuntiTesto(20, 55, rigafrontespizio.CodiceFiscaleRevisore2);
			}

			if (rigafrontespizio.SoggettoRevisore3.HasValue)
			{
				Pdf.AggiuntiTesto(16, 57, rigafrontespizio.SoggettoRevisore3.ToString());
				Pdf.AggiuntiTesto(20, 57, rigafrontespizio.CodiceFiscaleRevisore3);
			}

			if (rigafrontespizio.SoggettoRevisore4.HasValue)
			{
				Pdf.AggiuntiTesto(16, 59, rigafrontespizio.SoggettoRevisore4.ToString());
				Pdf.AggiuntiTesto(20, 59, rigafrontespizio.CodiceFiscaleRevisore4);
			}

			if (rigafrontespizio.SoggettoRevisore5.HasValue)
			{
				Pdf.AggiuntiTesto(16, 61, rigafrontespizio.SoggettoRevisore5.ToString());
				Pdf.AggiuntiTesto(20, 61, rigafrontespizio.CodiceFiscaleRevisore5);
			}

			// The second page carries the intermediary's commitment block, so the rest of the
			// writes go onto the new page.
			Pdf.NuovaPagina();

			Pdf.AggiuntiTesto(48, 6, rigafrontespizio.CodiceFiscaleIntermediario);

			if (rigafrontespizio.ImpegnoATrasmettere.HasValue) Pdf.AggiuntiTesto(69, 8, rigafrontespizio.ImpegnoATrasmettere.ToString());
			if (rigafrontespizio.swRicezioneAvviso == true) Pdf.AggiuntiTesto(69, 10, "X");
			if (rigafrontespizio.DataImpegno.HasValue) Pdf.AggiuntiTesto(23, 12, rigafrontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
			if (rigafrontespizio.IdCaf.HasValue)
			{
                // The CAF's tax code and register code come back through out parameters. They are
                // fetched and printed only when an IdCaf is stored, so without one both cells stay
                // empty.
                provider.GetDatiCaf(rigafrontespizio.IdCaf.Value, out var codicefiscaleintermediario, out var codiceIscrizioneAlbo);

                Pdf.AggiuntiTesto(64, 14, codiceIscrizioneAlbo);
				Pdf.AggiuntiTesto(16, 14, codicefiscaleintermediario);
			}
			Pdf.AggiuntiTesto(16, 17, rigafrontespizio.CodiceFiscaleProfessionistaVisto);

			// This is the only point where output reaches the caller. The finished clone is merged
			// into Pdf770 as a stream.
			Pdf770.AggiungiPdf(Pdf.StreamPdf());
		}

		internal void CorrezioneIntegrativa25()
		{
			// The progress text is set before the provider call so the status is already in place
			// while the acquisition runs.
			StringaAcquisizione = "Correzione CU 2025 in corso..."; 
			// The whole view model is passed in, so the provider can read from it and update it
			// during the correction.
			provider.AcquisizioneIntegrativa25(this);
		}
	}
}
