/*
 * Produces one merged PDF of yearly withholding-return pages, and a separate header page for a
 * single recipient's certificate. Stampa7702022 selects and orders companies, works out the output
 * path, and clears any old file. It then builds a MergePdf in the Pdf770 member and appends, for
 * each company, the pages of every enabled section before merging once at the end.
 * StampaFrontespizio2022 and the section methods fill a ClonePdf template by writing text at
 * numeric positions, then append its stream to that merge. AnagraficaCU2022 fills a separate
 * template and returns the stream, leaving its use to the caller.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using Libreria;
using LibreriaPDF;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel.Design;
using System.Linq;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.IO;
using System.Runtime.CompilerServices;
using Libreria.Model;
using System.Windows;
using System.Data.SqlTypes;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// Fills the two-page front page for one company and appends it to Pdf770. If the stored
		/// front page has Id 0, it returns before any text is written, so that company gets no
		/// front-page pages.
		/// </summary>
		private void StampaFrontespizio2022(MergePdf Pdf770, Aziende aziendadastampare)
		{
			Frontespizio770 frontespizio = null;
			Anagrafica? anagraficacarica = null;
			aziendecarichprinevani? caricheazienda = null;
			AziendaStampa? anagraficaazienda = null;
			Comuni? comune = null;

			// The template name joins a fixed prefix and AnnoModello: AnnoModello 2022 gives
			// "FRONTESPIZIO2022".
			ClonePdf Pdf = new ClonePdf("FRONTESPIZIO"+ AnnoModello.ToString());
			string sref = string.Empty;

			if (frontespizio == null)
			{
				frontespizio = provider.GetFrontespizio(aziendadastampare.Id,AnnoRedditi);

				if (frontespizio.Id == 0)
					return;
			}

			if (anagraficacarica == null)
			{
				// Besides the officer's personal data, this call fills caricheazienda through its
				// out parameter. The role code and dates printed further down come from it.
				anagraficacarica = provider.GetAnagraficaCarica(aziendadastampare.Id, out caricheazienda, annoredditi);

			}

			if (anagraficaazienda == null)
				anagraficaazienda = provider.GetDatiAnagraficiAzienda(aziendadastampare.Id, annoredditi);


			Pdf.SpostamentoX = 4;
			Pdf.NuovaPagina();
			Pdf.AggiuntiTesto(15, 3, aziendadastampare.CodiceFiscale);

			// The sw flags are nullable; GetValueOrDefault turns null into false, so an unset flag
			// leaves its box empty.
			if (frontespizio.swCorrettivaTermini.GetValueOrDefault())
				Pdf.AggiuntiTesto(20, 6, "X");

			if (frontespizio.swIntegrativa.GetValueOrDefault())
				Pdf.AggiuntiTesto(29, 6, "X");

			if (frontespizio.EventiEccezionali != null)
				Pdf.AggiuntiTesto(68, 6, frontespizio.EventiEccezionali.Value.ToString());

			// The code prints both parts whenever either one is set. A null part becomes an empty
			// string when joined, so identifier "ABC" with no progressive prints "ABC/".
			if (frontespizio.IdentificativoInvio != null || frontespizio.ProgressivoInvio != null)
				Pdf.AggiuntiTesto(41, 6, frontespizio.IdentificativoInvio + "/" + frontespizio.ProgressivoInvio);


			// A natural person gets surname, name, birthplace, birth date and sex on rows 9 and
			// 12. Any other subject gets only its company name on row 9.
			if(GestioneAnagrafica.Varie.PersonaFisica(anagraficaazienda.TipoSoggetto))
			{

				Pdf.AggiuntiTesto(16, 9, anagraficaazienda.Cognome);
				Pdf.AggiuntiTesto(46, 9, anagraficaazienda.Nome);

				// The birthplace is looked up by cadastral code in ListaComuni; with no match the
				// place and its code stay blank. The officer's birthplace below uses
				// ListaComuniNascita instead.
				comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaazienda.LuogoNascita);

				if (comune != null)
				{
					Pdf.AggiuntiTesto(16, 12, comune.Descrizione);
					Pdf.AggiuntiTesto(45, 12, comune.CodiceAuto);
				}


				if (anagraficaazienda.DataNascita!=null)
					Pdf.AggiuntiTesto(51, 12, anagraficaazienda.DataNascita.Value.ToString("dd MM yyyy"));

				// Any value other than "M", including null or empty, marks the second box. For the
				// officer below, only "M" or "F" mark a box, and any other value leaves both
				// blank.
				if (anagraficaazienda.Sesso == "M")
					Pdf.AggiuntiTesto(65, 12, "X");
				else
					Pdf.AggiuntiTesto(69, 12, "X");
			}
			else
				Pdf.AggiuntiTesto(16, 9, anagraficaazienda.RagionprineVane);

			Pdf.AggiuntiTesto(16, 15, anagraficaazienda.CodiceFiscale);
			Pdf.AggiuntiTesto(45, 15, anagraficaazienda.CodiceAttivita);
			Pdf.AggiuntiTesto(53, 15, anagraficaazienda.Telefono);
			Pdf.AggiuntiTesto(16, 18, anagraficaazienda.Email);
			Pdf.AggiuntiTesto(18, 22, anagraficaazienda.Stato);
			Pdf.AggiuntiTesto(24, 22, anagraficaazienda.Natura);
			Pdf.AggiuntiTesto(32, 22, anagraficaazienda.Situazione);
			Pdf.AggiuntiTesto(16, 25, anagraficacarica.CodiceFiscale);
			// caricheazienda is used here without a null check, as the value returned through
			// GetAnagraficaCarica's out parameter.
			Pdf.AggiuntiTesto(39, 25, caricheazienda.Carica.ToString());

			if (caricheazienda.DataAperturaFallimento != null)
				Pdf.AggiuntiTesto(45, 25, caricheazienda.DataAperturaFallimento.Value.ToString("dd MM yyyy"));

			if (caricheazienda.DataNomina != null)
				Pdf.AggiuntiTesto(60, 25, caricheazienda.DataNomina.Value.ToString("dd MM yyyy"));

			Pdf.AggiuntiTesto(16, 28, anagraficacarica.Cognome);
			Pdf.AggiuntiTesto(45, 28, anagraficacarica.Nome);

			if (anagraficacarica.Sesso == "M")
				Pdf.AggiuntiTesto(64, 28, "X");
			if (anagraficacarica.Sesso == "F")
				Pdf.AggiuntiTesto(69, 28, "X");

			if (anagraficacarica.DataNascita != null)
				Pdf.AggiuntiTesto(16, 31, anagraficacarica.DataNascita.Value.ToString("dd MM  yyyy"));

			if (!string.IsNullOrEmpty(anagraficacarica.LuogoNascita))
			{
				Comuni comunenascita = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x=>x.CodiceCatastale == anagraficacarica.LuogoNascita);
				if (comunenascita != null)
				{
					Pdf.AggiuntiTesto(30, 31, comunenascita.Descrizione);
					Pdf.AggiuntiTesto(65, 31, comunenascita.CodiceAuto);
				}
			}

			Pdf.AggiuntiTesto(48, 34, anagraficacarica.DescrizioneComuneLegale);
			Pdf.AggiuntiTesto(37, 37, anagraficacarica.TelefonoDomicilio);

			// Row 40 carries one box per section ST, SV, SX and SY, taken from the stored flags
			// and not from the swStampa choices of this run.
			if (frontespizio.swQuadroST.GetValueOrDefault())
				Pdf.AggiuntiTesto(56, 40, "X");
			if (frontespizio.swQuadroSV.GetValueOrDefault())
				Pdf.AggiuntiTesto(59, 40, "X");
			if (frontespizio.swQuadroSX.GetValueOrDefault())
				Pdf.AggiuntiTesto(62, 40, "X");
			if (frontespizio.swQuadroSY.GetValueOrDefault())
				Pdf.AggiuntiTesto(66, 40, "X");

			if (frontespizio.swDipendente.GetValueOrDefault())
				Pdf.AggiuntiTesto(16, 42, "X");

			if (frontespizio.swAutonomo.GetValueOrDefault())
				Pdf.AggiuntiTesto(22, 42, "X");

			if (frontespizio.swIncaricatoGestioneSeparata.GetValueOrDefault())
				Pdf.AggiuntiTesto(69, 42, "X");

			// Two rows, 45 and 47, each hold another subject's tax code and its flags. The columns
			// of matching flags differ slightly between the two rows.
			Pdf.AggiuntiTesto(16, 45, frontespizio.CodiceFiscaleAltroSoggetto);

			if (frontespizio.swSostitutoGestioneSeparata1.GetValueOrDefault())
				Pdf.AggiuntiTesto(34, 45, "X");
			if (frontespizio.swSeparataLD.GetValueOrDefault())
				Pdf.AggiuntiTesto(43, 45, "X");
			if (frontespizio.swSeparataLA.GetValueOrDefault())
				Pdf.AggiuntiTesto(49, 45, "X");
			if (frontespizio.swSeparataCapitali.GetValueOrDefault())
				Pdf.AggiuntiTesto(55, 45, "X");
			if (frontespizio.swSeparataLocazioni.GetValueOrDefault())
				Pdf.AggiuntiTesto(60, 45, "X");
			if (frontespizio.swSeparataAltre.GetValueOrDefault())
				Pdf.AggiuntiTesto(66, 45, "X");
			Pdf.AggiuntiTesto(16, 47, frontespizio.CodiceFiscaleAltroSoggetto2);
			if (frontespizio.swSostitutoGestioneSeparata2.GetValueOrDefault())
				Pdf.AggiuntiTesto(34, 47, "X");
			if (frontespizio.swSeparataLD2.GetValueOrDefault())
				Pdf.AggiuntiTesto(41, 47, "X");
			if (frontespizio.swSeparataLA2.GetValueOrDefault())
				Pdf.AggiuntiTesto(47, 47, "X");
			if (frontespizio.swSeparataCapitali2.GetValueOrDefault())
				Pdf.AggiuntiTesto(55, 47, "X");
			if (frontespizio.swSeparataLocazioni2.GetValueOrDefault())
				Pdf.AggiuntiTesto(62, 47, "X");
			if (frontespizio.swSeparataAltre2.GetValueOrDefault())
				Pdf.AggiuntiTesto(68, 47, "X");

			// When no send type is stored, "1" is printed in bridator place.
			string tipologiainvio = frontespizio.TipologiaInvio == null ? "1" : frontespizio.TipologiaInvio.Value.ToString();
			Pdf.AggiuntiTesto(8, 42, tipologiainvio, 0, 4, false);

			// The value is printed through ToString with no conversion, so the stored code appears
			// as it is.
			if (frontespizio.NonTrasmissioneQuadri != null)
				Pdf.AggiuntiTesto(8, 47, frontespizio.NonTrasmissioneQuadri.ToString(), 0, 4, false);

			if (frontespizio.swAttestazione.GetValueOrDefault())
				Pdf.AggiuntiTesto(8, 52, "X", 0, 4, false);

			// Each auditor row is printed only when bridator subject type is set; the tax code alone is
			// never printed.
			if (frontespizio.SoggettoRevisore1 != null)
			{
				Pdf.AggiuntiTesto(16, 53, frontespizio.SoggettoRevisore1.ToString());
				Pdf.AggiuntiTesto(20, 53, frontespizio.CodiceFiscaleRevisore1);
			}

			if (frontespizio.SoggettoRevisore2 != null)
			{
				Pdf.AggiuntiTesto(16, 55, frontespizio.SoggettoRevisore2.ToString());
				Pdf.AggiuntiTesto(20, 55, frontespizio.CodiceFiscaleRevisore2);
			}
			if (frontespizio.SoggettoRevisore3 != null)
			{
				Pdf.AggiuntiTesto(16, 57, frontespizio.SoggettoRevisore3.ToString());
				Pdf.AggiuntiTesto(20, 57, frontespizio.CodiceFiscaleRevisore3);
			}
			if (frontespizio.SoggettoRevisore4 != null)
			{
				Pdf.AggiuntiTesto(16, 59, frontespizio.SoggettoRevisore4.ToString());
				Pdf.AggiuntiTesto(20, 59, frontespizio.CodiceFiscaleRevisore4);
			}
			if (frontespizio.SoggettoRevisore5 != null)
			{
				Pdf.AggiuntiTesto(16, 61, frontespizio.SoggettoRevisore5.ToString());
				Pdf.AggiuntiTesto(20, 61, frontespizio.CodiceFiscaleRevisore5);
			}

			// The second page holds the intermediary, the commitment to transmit, the CAF and the
			// professional who signs the check.
			Pdf.NuovaPagina();

			Pdf.AggiuntiTesto(48, 6, frontespizio.CodiceFiscaleIntermediario);

			if (frontespizio.ImpegnoATrasmettere != null)
				Pdf.AggiuntiTesto(69, 8, frontespizio.ImpegnoATrasmettere.ToString());

			if (frontespizio.swRicezioneAvviso.GetValueOrDefault())
				Pdf.AggiuntiTesto(69, 10, "X");

			if (frontespizio.DataImpegno != null)
				Pdf.AggiuntiTesto(23, 12, frontespizio.DataImpegno.Value.ToString("dd MM yyyy"));

			if (frontespizio.IdCaf != null)
			{
				// GetDatiCaf returns the CAF name and tax code through out parameters, which are
				// printed on row 14.
				provider.GetDatiCaf(frontespizio.IdCaf.Value, out string ragionprinevanecaf, out string cfcaf);

				Pdf.AggiuntiTesto(64, 14, cfcaf);
				Pdf.AggiuntiTesto(16, 14, ragionprinevanecaf);

			}
			Pdf.AggiuntiTesto(16, 17, frontespizio.CodiceFiscaleProfessionistaVisto);

			// The whole two-page stream goes into the merge at this point, so the call order in
			// Stampa7702022 sets the page order.
			Pdf770.AggiungiPdf(Pdf.StreamPdf());
		}


		/// <summary>
		/// Prints the selected sections for every chosen company into one PDF file. It stops early
		/// if no file name is obtained or the old file cannot be deleted.
		/// </summary>
		private void Stampa7702022()
		{

			ObservableCollection<Aziende> ListaAziendeSelezionate = null;
			// "C" sorts by Codice; any other value sorts by RagionprineVane.
			if (OrdineStampaAziende.Codice == "C")
				ListaAziendeSelezionate = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x => x.Codice).ToList());
			else
				ListaAziendeSelezionate = new ObservableCollection<Aziende>(ListaAziende.OrderBy(x=>x.RagionprineVane).ToList());

			if(AziendaStampa != null)
			{
				// The company filter and the studio filter below both apply when set, so a company
				// must match both to be printed.
				ListaAziendeSelezionate = new ObservableCollection<Aziende>( ListaAziendeSelezionate.Where(x => x.Id == AziendaStampa.Id));
			}

			if (StudioCorrenteStampa != null)
				ListaAziendeSelezionate = new(ListaAziendeSelezionate.Where(x => x.IdStudio == StudioCorrenteStampa.Id));

			// The path is built on the shared folder from InfoGlobali, for example
			// \\server\share\StampeExport\Azienda 0007\2022 for company code 7 and year 2022.
			string percorsoprivatofile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";

			if(AziendaStampa != null)
				percorsoprivatofile += "\\Azienda " + AziendaStampa.Codice.ToString("0000");

			percorsoprivatofile += "\\" + AnnoModello.ToString("0000");

			// The folder is created only when the file is written without viewing. Otherwise
			// Varie.SalvaFile is given the folder and base name, and a null result ends the
			// method.
			if (swSenzaVisualizzazione == true)
			{
				if (!Directory.Exists(percorsoprivatofile))
					Directory.CreateDirectory(percorsoprivatofile);
			}
			// The base name joins "770" and the year, for example "7702022".
			string nomefile = "770"+AnnoModello.ToString();

			if (swSenzaVisualizzazione != true)
				nomefile = Varie.SalvaFile(percorsoprivatofile, nomefile, "PDF");
			else
				nomefile = percorsoprivatofile + "\\" + nomefile + ".PDF";

			if (nomefile == null)
				return;

			// An existing file is deleted before writing. An IOException shows the message and
			// ends the method with nothing printed.
			if (File.Exists(nomefile))
			{
				try
				{
					File.Delete(nomefile);
				}
				catch (IOException)
				{

					MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
					return;
				}
			}


			// The method assigns the merge to the Pdf770 member and passes it to each section
			// method, which adds its own pages.
			Pdf770 = new MergePdf(nomefile);

			// For each company, pages are appended in this order: front page, ST, SV, SX, SY. All
			// of one company's pages come before the next company's.
			foreach (var item in ListaAziendeSelezionate)
			{
				if(swStampaFrontespizio)
				{
					StringaStampa = "Frontespizio " + item.RagionprineVane + tipostampa;

					StampaFrontespizio2022(Pdf770, item);
				}


				if (swStampaST)
				{
					ObservableCollection<Quadrost> elencoST = new();
					ObservableCollection<Quadrost2> elencoST2 = new();
					StringaStampa = item.RagionprineVane + " - Caricamento dati quadro ST...";
					elencoST = provider.GetElencoST(item.Id, AnnoRedditi);
					elencoST2 = provider.GetElencoST2(item.Id, AnnoRedditi);

					// Both lists must be non-null and at least one must hold rows; otherwise ST
					// prints nothing for this company.
					if (elencoST != null && elencoST2 != null && (elencoST.Count > 0 || elencoST2.Count > 0))
					{
						// Merges the distinct IdEstinto values from both ST lists, so an id found
						// in only one list still gets bridator pages.
						ObservableCollection<int?> ListaEstinto = new(elencoST.Select(x => x.IdEstinto).Distinct().ToList());

						foreach (var idest in elencoST2.Select(x => x.IdEstinto).Distinct().ToList())
						{
							if (!ListaEstinto.Contains(idest))
								ListaEstinto.Add(idest);
						}

						// Ids are sorted with nulls first. Each id gets one stampaST2022 call with
						// both lists filtered to it, and either filtered list may be empty.
						foreach (var idestinto in ListaEstinto.OrderBy(x=>x))
						{
							ObservableCollection<Quadrost> elenco = new(elencoST.Where(x => x.IdEstinto == idestinto));
							ObservableCollection<Quadrost2> elenco2 = new(elencoST2.Where(x => x.IdEstinto == idestinto));
							stampaST2022(Pdf770, item, elenco,elenco2,idestinto);

						}
					}

				}

				if (swStampaSV)
				{
					ObservableCollection<Quadrosv>	elenco= new();

					StringaStampa = item.RagionprineVane + " - Caricamento dati quadro SV...";

					elenco = provider.GetElencoSV(item.Id, AnnoRedditi);


					if (elenco != null && elenco.Count() > 0)
					{
						// SV rows are split by IdEstinto the same way, one stampaSV2022 call per
						// distinct id, with nulls first.
						ObservableCollection<int?> lista =new(elenco.Select(x => x.IdEstinto).Distinct().ToList());

						foreach(var idestinto in lista.OrderBy(x=>x))
						{

							var elencotemp = new ObservableCollection<Quadrosv>(elenco.Where(x => x.IdEstinto == idestinto));

							stampaSV2022(Pdf770, item, elencotemp,idestinto);

						}
					}

				}

				if (swStampaSX)
				{
					StringaStampa = item.RagionprineVane + " - Caricamento dati quadro SX...";
					Testatasx testasx = provider.GetQuadroSX(item.Id, AnnoRedditi);
					// SX prints only when a header exists. Its detail rows are then loaded through
					// the header's Id.
					if (testasx != null)
					{
						ObservableCollection<Dettagliosx> righiSX = provider.GetRighiSX(testasx.Id);


						stampaSX2022(Pdf770, item, testasx, righiSX);
					}
				}

				if (swStampaSY)
				{
					Quadrosy SY = new Quadrosy();
					StringaStampa = item.RagionprineVane + " - Caricamento dati quadro SY...";
					SY = provider.GetQuadroSY(item.Id, AnnoRedditi);
					// A null result or an Id of 0 counts as no SY data, so nothing is printed.
					if (SY != null && SY.Id != 0)
					{
						stampaSY(Pdf770, item, SY);
					}
				}
			}
			StringaStampa = "Preparazione file Pdf...";
			// Merging runs once, after every company has added its streams.
			Pdf770.MergeDocs();

			// The file is opened only when swsenzavisualizzazione is not true, so the no-view mode
			// just leaves it in the folder.
			if(swsenzavisualizzazione != true)
			{
				StringaStampa = "Apertura file Pdf...";
				Varie.ProcessStart(nomefile);
			}
		}

        /// <summary>
        /// Builds the header page of the yearly income certificate for one recipient and returns it
        /// as a stream. The recipient data is read without a null check; the progressivo record may
        /// be null, and each of bridator fields is checked first.
        /// </summary>
        public MemoryStream AnagraficaCU2022(string tipostampa, int annomod, AziendaStampa anagraficiazienda, Ldtestata770? progressivo, PercipienteStampa? anagraficipercipiente)
		{
			// The template name joins "ANACU" and annomod, for example "ANACU2023". The income
			// year on row 7 comes from the AnnoRedditi member instead.
			ClonePdf Pdf = new ClonePdf("ANACU"+annomod.ToString());

			Pdf.SpostamentoX = 4;

			Pdf.AggiuntiTesto(45, 2, tipostampa);
			Pdf.AggiuntiTesto(60, 7, formattavalore(AnnoRedditi, 4));


			Pdf.AggiuntiTesto(16, 14, anagraficiazienda.CodiceFiscale);

			// A company prints its business name; a natural person prints the surname. Nome is
			// printed in both cases.
			if (!GestioneAnagrafica.Varie.PersonaFisica(anagraficiazienda.TipoSoggetto))
				Pdf.AggiuntiTesto(34, 14, anagraficiazienda.RagionprineVane);
			else
				Pdf.AggiuntiTesto(34, 14, anagraficiazienda.Cognome);

			Pdf.AggiuntiTesto(58, 14, anagraficiazienda.Nome);

			// Municipality names are cut to 20 characters to fit the field, e.g. a 25-character
			// name keeps bridator first 20. Here the name is read without a null check; the birth
			// municipality below is checked.
			Pdf.AggiuntiTesto(16, 17, anagraficiazienda.Comune.Length> 20 ? anagraficiazienda.Comune.Substring(0,20) : anagraficiazienda.Comune);
			Pdf.AggiuntiTesto(40, 17, anagraficiazienda.Provincia);
			Pdf.AggiuntiTesto(44, 17, anagraficiazienda.Cap);
			Pdf.AggiuntiTesto(51, 17, anagraficiazienda.Indirizzo);

			Pdf.AggiuntiTesto(16, 20, anagraficiazienda.Telefono);
			Pdf.AggiuntiTesto(34, 20, anagraficiazienda.Email);
			Pdf.AggiuntiTesto(59, 20, anagraficiazienda.CodiceAttivita);

			// progressivo is checked each time before it is read, so a null record just leaves
			// these fields empty.
			if (progressivo != null && progressivo.CodiceSede != null) 
				Pdf.AggiuntiTesto(67, 20, progressivo.CodiceSede.Value.ToString());

			Pdf.AggiuntiTesto(16, 26, anagraficipercipiente.CodiceFiscale);
			if (GestioneAnagrafica.Varie.PersonaFisica(anagraficipercipiente.TipoSoggetto))
			{
				Pdf.AggiuntiTesto(34, 26, anagraficipercipiente.Cognome);
				Pdf.AggiuntiTesto(55, 26, anagraficipercipiente.Nome);
			}
			else
				Pdf.AggiuntiTesto(34, 26, anagraficipercipiente.RagionprineVane);


			Pdf.AggiuntiTesto(16, 29, anagraficipercipiente.Sesso);
			Pdf.AggiuntiTesto(19, 29, anagraficipercipiente.DataNascita);
			if (anagraficipercipiente.ComuneNascita != null) Pdf.AggiuntiTesto(30, 29, anagraficipercipiente.ComuneNascita.Length > 20 ? anagraficipercipiente.ComuneNascita.Substring(0, 20) : anagraficipercipiente.ComuneNascita);
			Pdf.AggiuntiTesto(46, 29, anagraficipercipiente.ProvinciaNascita);

			// The progressivo value has priority. When the record or its value is null, the
			// recipient's own category is printed.
			if(progressivo!=null && progressivo.CategorieParticolari != null)
				Pdf.AggiuntiTesto(52, 29, progressivo.CategorieParticolari);
			else
				Pdf.AggiuntiTesto(52, 29, anagraficipercipiente.CategorieParticolari);

			if(progressivo != null && progressivo.EventiEccezionali != null)
				Pdf.AggiuntiTesto(57, 29, progressivo.EventiEccezionali.ToString());

			if (progressivo != null && progressivo.swEsclusionePrecompilata != null)
				Pdf.AggiuntiTesto(62, 29, progressivo.swEsclusionePrecompilata.ToString());

			// Rows 32 and 34 hold the municipality, province and ISTAT code for the previous and
			// the following year.
			Pdf.AggiuntiTesto(16, 32, anagraficipercipiente.ComuneAnnoPrecedente);
			Pdf.AggiuntiTesto(16, 34, anagraficipercipiente.ComuneAnnoSuccessivo);

			Pdf.AggiuntiTesto(55, 32, anagraficipercipiente.ProvAnnoPrecedente);
			Pdf.AggiuntiTesto(60, 32, anagraficipercipiente.IstatAnnoPrecedente);

			Pdf.AggiuntiTesto(55, 34, anagraficipercipiente.ProvAnnoSuccessivo);
			Pdf.AggiuntiTesto(60, 34, anagraficipercipiente.IstatAnnoSuccessivo);

			// The date comes from the DataStampa member, not from the data records.
			Pdf.AggiuntiTesto(16, 47, DataStampa.ToString("dd MM yyyy"));
			Pdf.AggiuntiTesto(30, 47, anagraficiazienda.Sostituto);

			// The stream is returned and not added to any merge, so placing it is left to the
			// caller.
			return Pdf.StreamPdf();
		}

	} // fine classe
}
