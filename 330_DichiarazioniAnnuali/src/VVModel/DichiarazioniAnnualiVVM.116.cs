/*
 * Builds the yearly 770 return as one merged PDF. Stampa7702025 picks the companies, works out the
 * output file and creates the shared MergePdf in Pdf770. For each company it then calls the
 * frontespizio and ST, SV, SX and SY printers in that order, each gated by its own flag. Every
 * printer clones a template named by a prefix plus AnnoModello, places text at grid coordinates
 * with AggiuntiTesto, starts later pages with NuovaPagina and appends the clone's stream to the
 * MergePdf it was given. MergeDocs runs only after every company has been appended, and only then
 * is the file opened.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.Modello2024;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using Libreria.Zucchetti;
using static Libreria.Varie;
using static System.Net.Mime.MediaTypeNames;
using System.Windows;
using static GestioneAnagrafica.Model.Anagrafica;
using GestioneAnagrafica.DataAccess;
using DichiarazioniAnnuali.Controlli2023;
using Libreria.Attributi;
using DichiarazioniAnnuali.Modello2025;


namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// Fills the two SX template pages only from the testatasx header fields; the module number
		/// is printed on both pages.
		/// </summary>
		private void stampaSX2025(MergePdf pdf, Aziende aziendadastampare, Testatasx testatasx, ObservableCollection<Dettagliosx> righisx)
		{
			ClonePdf clone;
			// The template name is the prefix plus the model year, so AnnoModello 2025 gives
			// "QUADROSX2025".
			clone = new ClonePdf("QUADROSX" + AnnoModello.ToString());
			// No line below changes numeroriga, so every SX print shows module 1.
			int numeroriga = 1;
			// On the first page the fiscal code goes through scrivalternato with length 16. The
			// second page prints it unchanged at bridator own position.
			clone.AggiuntiTesto(32, 6, scrivalternato(aziendadastampare.CodiceFiscale, 16));
			clone.AggiuntiTesto(58, 10, scrivalternato(numeroriga.ToString(), 2));
			clone.AggiuntiTesto(18, 15, formattavalore(testatasx.SX001001, 8));
			clone.AggiuntiTesto(27, 15, formattavalore(testatasx.SX001002, 8));
			clone.AggiuntiTesto(36, 15, formattavalore(testatasx.SX001003, 8));
			clone.AggiuntiTesto(45, 15, formattavalore(testatasx.SX001004, 8));
			clone.AggiuntiTesto(54, 15, formattavalore(testatasx.SX001005, 8));
			clone.AggiuntiTesto(18, 18, formattavalore(testatasx.SX001006, 8));
			clone.AggiuntiTesto(27, 18, formattavalore(testatasx.SX001007, 8));
			clone.AggiuntiTesto(38, 18, formattavalore(testatasx.SX001008, 8));
			clone.AggiuntiTesto(18, 21, formattavalore(testatasx.SX002001, 8));
			clone.AggiuntiTesto(27, 21, formattavalore(testatasx.SX002002, 8));
			clone.AggiuntiTesto(18, 24, formattavalore(testatasx.SX003001, 8));
			clone.AggiuntiTesto(27, 24, formattavalore(testatasx.SX003002, 8));
			clone.AggiuntiTesto(36, 24, formattavalore(testatasx.SX003003, 8));
			clone.AggiuntiTesto(45, 24, formattavalore(testatasx.SX003004, 8));
			// These row 28 fields use the longer AggiuntiTesto overload, and its first extra
			// argument differs per field (2, 3, -2, -3). If a field is moved, keep these values
			// with its coordinates.
			clone.AggiuntiTesto(18, 28, formattavalore(testatasx.SX004001, 8), 2, 0, false);
			clone.AggiuntiTesto(27, 28, formattavalore(testatasx.SX004002, 8), 2, 0, false);
			clone.AggiuntiTesto(36, 28, formattavalore(testatasx.SX004003, 8), 3, 0, false);
			clone.AggiuntiTesto(45, 28, formattavalore(testatasx.SX004004, 8), -2, 0, false);
			clone.AggiuntiTesto(53, 28, formattavalore(testatasx.SX004005, 8), -3, 0, false);
			clone.AggiuntiTesto(62, 28, formattavalore(testatasx.SX004006, 8), -3, 0, false);
			// The row 30 fields go through formattavalore without the 8 argument that the
			// neighbouring fields pass.
			clone.AggiuntiTesto(25, 30, formattavalore(testatasx.SX031001));
			clone.AggiuntiTesto(34, 30, formattavalore(testatasx.SX031002));
			clone.AggiuntiTesto(43, 30, formattavalore(testatasx.SX031003));
			clone.AggiuntiTesto(54, 31, formattavalore(testatasx.SX032001, 8), 2, 0, false);
			clone.AggiuntiTesto(64, 31, formattavalore(testatasx.SX032002, 8), -3, 0, false);
			clone.AggiuntiTesto(54, 32, formattavalore(testatasx.SX033001, 8), 2, 0, false);
			clone.AggiuntiTesto(64, 32, formattavalore(testatasx.SX033002, 8), -3, 0, false);
			clone.AggiuntiTesto(31, 34, formattavalore(testatasx.SX035001, 8));
			clone.AggiuntiTesto(42, 34, formattavalore(testatasx.SX035002, 8));
			clone.AggiuntiTesto(63, 34, formattavalore(testatasx.SX035003, 8));
			clone.AggiuntiTesto(31, 38, formattavalore(testatasx.SX037001, 8));
			clone.AggiuntiTesto(42, 38, formattavalore(testatasx.SX037002, 8));
			clone.AggiuntiTesto(52, 38, formattavalore(testatasx.SX037003, 8));
			clone.AggiuntiTesto(63, 38, formattavalore(testatasx.SX037004, 8));
			clone.AggiuntiTesto(63, 40, formattavalore(testatasx.SX037006, 8));
			clone.AggiuntiTesto(27, 64, formattavalore(testatasx.SX047001, 8));
			clone.AggiuntiTesto(54, 66, formattavalore(testatasx.SX047004, 8));
			clone.AggiuntiTesto(63, 66, formattavalore(testatasx.SX047005, 8));


			// Every coordinate after this call refers to the second template page, so a field
			// moved above or below this line changes page.
			clone.NuovaPagina();
			clone.AggiuntiTesto(16, 3, aziendadastampare.CodiceFiscale);
			clone.AggiuntiTesto(41, 3, scrivalternato(numeroriga.ToString(), 2));
			clone.AggiuntiTesto(27, 11, formattavalore(testatasx.SX049001, 8));
			clone.AggiuntiTesto(36, 11, formattavalore(testatasx.SX049002, 8));
			clone.AggiuntiTesto(45, 11, formattavalore(testatasx.SX049003, 8));
			clone.AggiuntiTesto(54, 11, formattavalore(testatasx.SX049004, 8));
			clone.AggiuntiTesto(63, 11, formattavalore(testatasx.SX049005, 8));
			clone.AggiuntiTesto(27, 13, formattavalore(testatasx.SX049006, 8));
			clone.AggiuntiTesto(36, 13, formattavalore(testatasx.SX049007, 8));
			// The clone's stream is added to the caller's merge only here, after every field of
			// both pages has been written.
			pdf.AggiungiPdf(clone.StreamPdf());
		}

		/// <summary>
		/// Prints the two frontespizio pages from three sources: the saved frontespizio, the
		/// company's personal data and the appointed officer (anagraficacarica together with the
		/// azicaricasoc out value). Nothing is appended when no frontespizio is stored.
		/// </summary>
		private void StampaFrontespizio2025(MergePdf Pdf770, Aziende aziendadastampare)
		{
			Frontespizio770 frontespizio = null;
			GestioneAnagrafica.Model.Anagrafica anagraficacarica = null;
			Libreria.Model.aziendecarichprinevani azicaricasoc;
			// azicaricasoc is filled through the out parameter and later supplies the office code,
			// the insolvency date and the appointment date.
			anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out azicaricasoc, annoredditi);
			AziendaStampa anagraficaazienda = null;
			ClonePdf clone;
			clone = new ClonePdf("FRONTESPIZIO" + AnnoModello.ToString());
			Comuni comune = null;
			string tipoinvio = string.Empty;

			if (frontespizio == null)
			{
				frontespizio = provider.GetFrontespizio(aziendadastampare.Id, AnnoRedditi);
				// An Id of 0 means no stored frontespizio. The method returns before any page
				// reaches Pdf770, so that company has no frontespizio in the merged file.
				if (frontespizio.Id == 0)
					return;

			}
			if (anagraficacarica == null)
			{
				anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out azicaricasoc, annoredditi);
			}
			if (anagraficaazienda == null)
				anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);
			// SpostamentoX is set and the first page is started before any text is written. The SX
			// printer writes text without calling NuovaPagina first.
			clone.SpostamentoX = 4;
			clone.NuovaPagina();
			clone.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);
			if (frontespizio.swCorrettivaTermini == true)
				clone.AggiuntiTesto(20, 6, "X");
			if (frontespizio.swIntegrativa == true)
				clone.AggiuntiTesto(29, 6, "X");
			if (frontespizio.EventiEccezionali != null)
				clone.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());
			// If only one part is set, the other concatenates as empty text: identifier "123" with
			// a null progressive prints "123/".
			if ((frontespizio.IdentificativoInvio != null) || (frontespizio.ProgressivoInvio != null))
				clone.AggiuntiTesto(41, 6, frontespizio.IdentificativoInvio + "/" + frontespizio.ProgressivoInvio);


			// A natural person gets surname, name, birthplace, birth date and sex. Any other
			// subject gets only the company name at the same position.
			if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
			{
				clone.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
				clone.AggiuntiTesto(46, 9, anagraficaazienda.Nome);
				// The birthplace is matched by cadastral code in ListaComuni. If nothing matches,
				// both the town and bridator province box stay blank.
				comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);
				if (comune != null)
				{
					clone.AggiuntiTesto(16, 12, comune.Descrizione);
					clone.AggiuntiTesto(45, 12, comune.CodiceAuto);
				}
				if (anagraficaazienda.DataNascita != null)
					clone.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));
				// Any value other than "M", null included, ticks the second box. For the officer
				// below, only an exact "F" ticks it, so an unknown sex leaves both boxes empty.
				if (anagraficaazienda.Sesso == "M")
					clone.AggiuntiTesto(65, 12, "X");
				else
					clone.AggiuntiTesto(69, 12, "X");
			}
			else
				clone.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);
			clone.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
			clone.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
			clone.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
			clone.AggiuntiTesto(16, 18, anagraficaazienda.Email);
			clone.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
			clone.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
			clone.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);
			clone.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
			clone.AggiuntiTesto(39, 25, azicaricasoc.Carica.ToString());
			if (azicaricasoc.DataAperturaFallimento != null)
				clone.AggiuntiTesto(45, 25, azicaricasoc.DataAperturaFallimento.Value.ToString("dd MM yyyy"));
			if (azicaricasoc.DataNomina != null)
				clone.AggiuntiTesto(60, 25, azicaricasoc.DataNomina.Value.ToString("dd MM yyyy"));
			clone.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
			clone.AggiuntiTesto(45, 28, anagraficacarica.Nome);
			if (anagraficacarica.Sesso == "M")
				clone.AggiuntiTesto(64, 28, "X");
			if (anagraficacarica.Sesso == "F")
				clone.AggiuntiTesto(69, 28, "X");
			if (anagraficacarica.DataNascita != null)
				clone.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

			if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
			{
				// The officer's birthplace is looked up in ListaComuniNascita, not in ListaComuni
				// as for the company above, and only when a code is present.
				var comuneapp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == anagraficacarica.LuogoNascita);
				if (comuneapp != null)
				{
					clone.AggiuntiTesto(30, 31, comuneapp.Descrizione);
					clone.AggiuntiTesto(65, 31, comuneapp.CodiceAuto);
				}
			}
			clone.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);
			clone.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);
			if (frontespizio.swQuadroST == true) clone.AggiuntiTesto(56, 40, "X");
			if (frontespizio.swQuadroSV == true) clone.AggiuntiTesto(59, 40, "X");
			if (frontespizio.swQuadroSX == true) clone.AggiuntiTesto(62, 40, "X");
			if (frontespizio.swQuadroSY == true) clone.AggiuntiTesto(66, 40, "X");
			if (frontespizio.swDipendente == true) clone.AggiuntiTesto(16, 42, "X");
			if (frontespizio.swAutonomo == true) clone.AggiuntiTesto(22, 42, "X");
			if (frontespizio.swIncaricatoGestioneSeparata == true) clone.AggiuntiTesto(69, 42, "X");
			clone.AggiuntiTesto(16, 45, frontespizio.CodiceFiscaleAltroSoggetto);
			if (frontespizio.swSostitutoGestioneSeparata1 == true) clone.AggiuntiTesto(34, 45, "X");
			if (frontespizio.swSeparataLD == true) clone.AggiuntiTesto(43, 45, "X");
			if (frontespizio.swSeparataLA == true) clone.AggiuntiTesto(49, 45, "X");
			if (frontespizio.swSeparataCapitali == true) clone.AggiuntiTesto(55, 45, "X");
			if (frontespizio.swSeparataLocazioni == true) clone.AggiuntiTesto(60, 45, "X");
			if (frontespizio.swSeparataAltre == true) clone.AggiuntiTesto(66, 45, "X");
			clone.AggiuntiTesto(16, 47, frontespizio.CodiceFiscaleAltroSoggetto2);
			if (frontespizio.swSostitutoGestioneSeparata2 == true) clone.AggiuntiTesto(34, 47, "X");
			if (frontespizio.swSeparataLD2 == true) clone.AggiuntiTesto(41, 47, "X");
			if (frontespizio.swSeparataLA2 == true) clone.AggiuntiTesto(47, 47, "X");
			if (frontespizio.swSeparataCapitali2 == true) clone.AggiuntiTesto(55, 47, "X");
			if (frontespizio.swSeparataLocazioni2 == true) clone.AggiuntiTesto(62, 47, "X");
			if (frontespizio.swSeparataAltre2 == true) clone.AggiuntiTesto(68, 47, "X");
			// A missing TipologiaInvio prints as "1".
			if (frontespizio.TipologiaInvio == null)
				tipoinvio = "1";
			else
				tipoinvio = frontespizio.TipologiaInvio.Value.ToString();

			clone.AggiuntiTesto(8, 42, tipoinvio.ToString(), 0, 4, false);
			if (frontespizio.NonTrasmissioneQuadri != null)
				clone.AggiuntiTesto(8, 47, frontespizio.NonTrasmissioneQuadri.ToString(), 0, 4, false);
			if (frontespizio.swAttestazione == true)
				clone.AggiuntiTesto(8, 52, "X", 0, 4, false);
			// Each auditor row is printed only when bridator type is set. Rows are independent, so row
			// 3 can appear while row 2 is empty.
			if (frontespizio.SoggettoRevisore1 != null)
			{
				clone.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore1.ToString());
				clone.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore1);
			}
			if (frontespizio.SoggettoRevisore2 != null)
			{
				clone.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore2.ToString());
				clone.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore2);
			}
			if (frontespizio.SoggettoRevisore3 != null)
			{
				clone.AggiuntiTesto(16, 57, frontespizio.SoggettoRevisore3.ToString());
				clone.AggiuntiTesto(20, 57, frontespizio.CodiceFiscaleRevisore3);
			}
			if (frontespizio.SoggettoRevisore4 != null)
			{
				clone.AggiuntiTesto(16, 59, frontespizio.SoggettoRevisore4.ToString());
				clone.AggiuntiTesto(20, 59, frontespizio.CodiceFiscaleRevisore4);
			}
			if (frontespizio.SoggettoRevisore5 != null)
			{
				clone.AggiuntiTesto(16, 61, frontespizio.SoggettoRevisore5.ToString());
				clone.AggiuntiTesto(20, 61, frontespizio.CodiceFiscaleRevisore5);
			}
			// The second page holds the intermediary's tax code, the transmission commitment, the
			// notice receipt, the commitment date, the CAF and the professional's tax code.
			clone.NuovaPagina();
			clone.AggiuntiTesto(48, 6, frontespizio.CodiceFiscaleIntermediario);
			if (frontespizio.ImpegnoATrasmettere != null)
				clone.AggiuntiTesto(69, 8, frontespizio.ImpegnoATrasmettere.ToString());
			if (frontespizio.swRicezioneAvviso == true)
				clone.AggiuntiTesto(69, 10, "X");
			if (frontespizio.DataImpegno != null)
				clone.AggiuntiTesto(23, 12, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));
			if (frontespizio.IdCaf != null)
			{
				string cf;
				string descr;
				// GetDatiCaf returns the tax code and the description through out parameters. The
				// description goes at x 64 and the tax code at x 16 on the same row.
				provider.GetDatiCaf(frontespizio.IdCaf.Value, out cf, out descr);
				clone.AggiuntiTesto(64, 14, descr);
				clone.AggiuntiTesto(16, 14, cf);
			}
			clone.AggiuntiTesto(16, 17, frontespizio.CodiceFiscaleProfessionistaVisto);
			Pdf770.AggiungiPdf(clone.StreamPdf());
		}

		
		/// <summary>
		/// Drives the whole 770 print. It selects and orders companies, prepares the target file,
		/// appends each company's sections to Pdf770, merges them, and opens the result unless no
		/// display was requested.
		/// </summary>
		private void Stampa7702025()
		{
			ObservableCollection<Aziende> aziende = null;
			// A Codice of "C" sorts by company code; any other value sorts by company name.
			if (OrdineStampaAziende.Codice == "C")
				aziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice));
			else
				aziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.RagionprineVane));

			if (AziendaStampa != null)
			{
				// Choosing one company filters ListaAziende directly, so the sorted list above is
				// replaced by that single match.
				aziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id == AziendaStampa.Id));
			}
			else
				aziende = new ObservableCollection<Aziende>((aziende));
			// The studio filter runs last and narrows whichever list was chosen; it can leave it
			// empty.
			if (StudioCorrenteStampa != null)
				aziende = new ObservableCollection<Aziende>(aziende.Where(x => x.IdStudio == StudioCorrenteStampa.Id));

			string directory;
			// For server SRV, share Dati, company code 7 and AnnoModello 2025, the steps below
			// give \\SRV\Dati\StampeExport\Azienda 0007\2025. Without a single company, the
			// "Azienda" level is left out.
			directory = @"\\" + InfoGlobali.NomeServer + @"\" + @InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
			if (AziendaStampa != null)
			{
				directory = @directory + @"\Azienda " + AziendaStampa.Codice.ToString("0000");

			}
			directory = @directory + @"\" + AnnoModello.ToString("0000");
			// The folder is created only in no-display mode. In the other mode SalvaFile receives
			// the directory and supplies the path.
			if (swSenzaVisualizzazione == true)
			{
				if (!System.IO.Directory.Exists(directory))
					System.IO.Directory.CreateDirectory(directory);
			}

			string nomefile;
			nomefile = "770" + AnnoModello.ToString();
			// A null result from SalvaFile ends the print before any file is touched.
			if (swSenzaVisualizzazione != true)
				nomefile = SalvaFile(directory, nomefile, "PDF");
			else
				nomefile = directory + @"\" + nomefile + ".PDF";
			if (nomefile == null)
				return;
			// An existing file is deleted first. An IOException shows the message and returns
			// before Pdf770 is created; other exceptions are not caught here.
			if (System.IO.File.Exists(nomefile))
			{
				try
				{
					System.IO.File.Delete(nomefile);
				}
				catch (System.IO.IOException)
				{
					System.Windows.MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
					return;
				}
			}
			// Pdf770 must be assigned before the loop, because every printer below appends to this
			// same merge object.
			Pdf770 = new MergePdf(nomefile);
			foreach (var azienda in aziende)
			{
				// StringaStampa is updated before each section is loaded, so the text shows which
				// company and section is in progress.
				if (swStampaFrontespizio)
				{
					StringaStampa = "Frontespizio " + azienda.RagionprineVane + tipostampa?.ToString();
					StampaFrontespizio2025(Pdf770, azienda);
				}
				if (swStampaST)
				{
					ObservableCollection<Quadrost> elencost = new ObservableCollection<Quadrost>();
					ObservableCollection<Quadrost2> elencost2 = new ObservableCollection<Quadrost2>();

					StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro ST...";
					elencost = provider.GetElencoST(azienda.Id, AnnoRedditi);
                    elencost2 = provider.GetElencoST2(azienda.Id, AnnoRedditi);
                    // When either list has entries, the rows are grouped by closed-entity id and
                    // one ST block is printed per id.
                    if ((elencost != null || elencost.Count > 0) || (elencost2 != null || elencost2.Count > 0))
					{
						// The closed-entity ids from both ST lists are combined without
						// duplicates. Each id then gets bridator own ST block containing the rows of
						// both lists. OrderBy puts the null id first.
						ObservableCollection<int?> elencoestinti = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
						foreach (var estinto in (elencost2.Select(x => x.IdEstinto).Distinct()))
						{
							if (!elencoestinti.Contains(estinto)) elencoestinti.Add(estinto);
						}

						foreach (int? idestinto in elencoestinti.OrderBy(x => x))
						{
							stampaST2025(Pdf770, azienda, new ObservableCollection<Quadrost>(elencost.Where(x => x.IdEstinto == idestinto)), 
								new ObservableCollection<Quadrost2>(elencost2.Where(x => x.IdEstinto == idestinto)), idestinto);
						}
					}
				}
				if (swStampaSV)
				{
					ObservableCollection<Quadrosv> elencost = new ObservableCollection<Quadrosv>();

					StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SV...";
					elencost = provider.GetElencoSV(azienda.Id, AnnoRedditi);
					if (elencost != null || elencost.Count > 0)
					{
						// SV uses the same grouping by IdEstinto as ST but has a single list, so
						// no merging of ids is needed.
						ObservableCollection<int?> elencoestinti = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
						foreach (int? idestinto in elencoestinti.OrderBy(x => x))
						{
							stampaSV2025(Pdf770, azienda, new ObservableCollection<Quadrosv>(elencost.Where(x => x.IdEstinto == idestinto)), idestinto);
						}
					}
				}
				if (swStampaSX)
				{
					StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SX...";
					Testatasx testatasx = provider.GetQuadroSX(azienda.Id, AnnoRedditi);
					// SX is printed only when a header exists. Bridator detail rows are loaded by the
					// header id.
					if (testatasx != null)
					{
						// The detail rows are passed to stampaSX2025, but the shown SX printer
						// fills its fields from the header only.
						ObservableCollection<Dettagliosx> righello = provider.GetRighiSX(testatasx.Id);
						stampaSX2025(Pdf770, azienda, testatasx, righello);
					}
				}
				if (swStampaSY)
				{
					Quadrosy quadrosy = new Quadrosy();

					StringaStampa = azienda.RagionprineVane + " - Caricamento dati quadro SY...";
					quadrosy = provider.GetQuadroSY(azienda.Id, AnnoRedditi);
					if (quadrosy != null)
					{
						// SY is printed only for a loaded record with a nonzero Id, and it goes
						// through stampaSY, which has no year suffix.
						if (quadrosy.Id != 0)
						{
							stampaSY(Pdf770, azienda, quadrosy);
						}
					}
				}
			}
			StringaStampa = "Preparazione file Pdf...";
			// MergeDocs combines everything appended during the loop into nomefile. It must run
			// after the loop and before the file is opened.
			Pdf770.MergeDocs();
			if (swsenzavisualizzazione != true)
			{
				StringaStampa = "Apertura file Pdf...";
				// Opens the finished PDF with ProcessStart; in no-display mode the file is only
				// written to the shared folder.
				Libreria.Varie.ProcessStart(nomefile);
			}
		}

	}
}
