using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;

namespace DichiarazioniAnnuali.VVModel
{
	/// <summary>
	/// AziendeFile must be set before CreaFile2019 runs, because that list is copied first.
	/// StudioCorrente must be set whenever StudioFornitore is null.
	/// </summary>
	public class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// Source for every read here: header and detail rows, the frontispiece, company and
		/// representative blocks, CAF data, the last LD number and the CanCreateFile pre-check.
		/// </summary>
		private DichiarazioniAnnualiProvider provider;
		/// <summary>
		/// A private year field, separate from the AnnoRedditi property; it is the year passed to
		/// getUltimoLD.
		/// </summary>
		private int annoredditi;

		/// <summary>
		/// Its Codice is read only when FileTelematicoCULA2019 gets a non-null InfoCud list, and it
		/// must then be non-null. "R" makes the D record use the header's own id with no Entratel
		/// progressive. "A" keeps the Entratel progressive but suppresses the H records.
		/// </summary>
		public Libreria.GestioneTabelle.Tabelle TipoRettificaCU { get; set; }
		/// <summary>
		/// The output is named for the following year. For example, 2018 gives the prefix 77019 and
		/// passes 2019 to NomeFileTelematici.
		/// </summary>
		public int AnnoRedditi { get; set; }
		public Aziende AziendaStampa { get; set; }
		/// <summary>
		/// Progress text, overwritten at each stage with the record type and the company (and
		/// recipient) being built.
		/// </summary>
		public string StringaStampa { get; set; }

		/// <summary>
		/// When set, its detail ids decide the companies and replace any AziendaFile filter. Its
		/// Descrizione also goes into the file name.
		/// </summary>
		public SelezioniAnagrafiche SelezioneAnagraficaFile { get; set; }
		/// <summary>
		/// When set, narrows the list to the company with the same Id and gives the Codice used as
		/// the file-name suffix.
		/// </summary>
		public Aziende AziendaFile { get; set; }
		public Studio StudioCorrente { get; set; }
		/// <summary>
		/// Takes precedence over StudioCorrente for the supplier type and tax code in the A record.
		/// </summary>
		public Studio StudioFornitore { get; set; }
		/// <summary>
		/// Stream opened by CreaFile2019 on nomefile and closed at the end of that method.
		/// </summary>
		private StreamWriter file770;
		private string nomefile;
		/// <summary>
		/// Per-letter record counters. They are instance fields that outlive a run, so CreaFile2019
		/// zeroes them before writing anything.
		/// </summary>
		private int totb;
		private int totd;
		private int tote;
		private int totf;
		private int totg;
		private int toth;
		private int toti;
		private int totj;
		private int totc;
		private string cfpercipiente;
		/// <summary>
		/// Record buffer handed to scrivirecord once an H record's fields have been added.
		/// </summary>
		private StringBuilder recorddati;

		/// <summary>
		/// Full list of candidate companies; CreaFile2019 never modifies it and filters only a
		/// copy.
		/// </summary>
		public ObservableCollection<Aziende> AziendeFile { get; set; }

		/// <summary>
		/// When idla is null, every header is written in Progressivo order. Otherwise only headers
		/// whose Id matches some IdTestata in idla are written. The file770 parameter hides the
		/// field of the same name.
		/// </summary>
		private void FileTelematicoCULA2019(Aziende azienda, StreamWriter file770, DateTime? datafirmasostituto, ObservableCollection<InfoCud> idla)
		{
			ObservableCollection<Latestata770> col = new ObservableCollection<Latestata770>();
			ObservableCollection<Ladettaglio770> col2 = new ObservableCollection<Ladettaglio770>();
			// The out arguments replace the empty collections above. col holds headers and col2
			// holds detail rows, linked to headers by IdTestata.
			provider.GetDatiStampaLA(azienda, this.AnnoRedditi, out col, out col2);
			ObservableCollection<int?> observableCollection = new ObservableCollection<int?>((from x in col2
                                                                                           select x.IdEstinto).Distinct());
			// Base added to each header's Progressivo. For example, num 12 and Progressivo 3 give
			// progressivo2 15 for the D record and all of its H records.
			int num = provider.getUltimoLD(azienda.Id, this.annoredditi);
			foreach (Latestata770 progressivo in from x in col
                                                 orderby x.Progressivo
                                                 select x)
			{
				// Subset filter. Once a header passes it, the lookup at the next branch is sure to
				// find a match.
				if (idla != null && idla.FirstOrDefault((InfoCud x) => x.IdTestata == progressivo.Id) == null)
				{
					continue;
				}
				// progressivo2 goes to FileTelematicoCURigoD2018 twice and then into every H
				// record header for this recipient.
				int progressivo2 = num + progressivo.Progressivo;
				// Recipient and company blocks are fetched anew for each header.
				PercipienteStampa datiAnagraficiPercipiente = provider.GetDatiAnagraficiPercipiente(progressivo.IdAnagrafica, this.AnnoRedditi);
				AziendaStampa datiAnagraficiAzienda = provider.GetDatiAnagraficiAzienda(azienda.Id, this.AnnoRedditi);
				StringaStampa = "Creazione record di tipo D del volume " + azienda.RagionprineVane + " " + datiAnagraficiPercipiente.RagionprineVane;
				// With a subset and any code except "R", the matching InfoCud supplies
				// ProgressivoEntratel. With "R" or no subset, null is passed instead. Both paths
				// load CategorieParticolari for the same id, since the match makes
				// infoCud2.IdTestata equal progressivo.Id.
				if (idla != null && TipoRettificaCU.Codice != "R")
				{
					InfoCud infoCud2 = idla.FirstOrDefault((InfoCud x) => x.IdTestata == progressivo.Id);
					datiAnagraficiPercipiente.CategorieParticolari = provider.GetCategorieParticolari(infoCud2.IdTestata);
					FileTelematicoCURigoD2018(azienda, datiAnagraficiPercipiente, null, progressivo2, datiAnagraficiAzienda, progressivo2, datafirmasostituto, infoCud2.ProgressivoEntratel);
				}
				else
				{
					datiAnagraficiPercipiente.CategorieParticolari = provider.GetCategorieParticolari(progressivo.Id);
					FileTelematicoCURigoD2018(azienda, datiAnagraficiPercipiente, null, progressivo2, datiAnagraficiAzienda, progressivo2, datafirmasostituto, null);
				}
				// With a subset and code "A", only the D record is written for this header and its
				// detail rows are left out.
				if (idla != null && TipoRettificaCU.Codice == "A")
				{
					continue;
				}
				// Rows are chosen by IdTestata and sorted by Rigo. A header with no rows gets its
				// D record only.
				foreach (Ladettaglio770 current in from x in col2
                                                   where x.IdTestata == progressivo.Id
                                                   orderby x.Rigo
                                                   select x)
				{
					StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + datiAnagraficiPercipiente.RagionprineVane;
					// Every detail row becomes bridator own H record, closed by the scrivirecord call
					// at the end of the loop body. Field codes are not contiguous (21, then 29,
					// 41, 52 ...), so positions with no data are simply not emitted.
					intestarigocu("H", azienda.CodiceFiscale, current.Rigo, progressivo2);
					// Each call passes the quadro code AU, the company tax code, the progressive,
					// module 1, the field number, a type code and the value taken from the detail
					// row.
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 1, "AN", current.Causale);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 2, "DA", current.Anno);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 3, "CB", current.swAnticipazione);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 4, "VP", current.AmmontareLordo);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 5, "VP", current.SommeNonSoggette);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 6, "VP", current.Codice);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 7, "VP", current.AltreNonSoggette);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 8, "VP", current.Imponibile);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 9, "VP", current.RitenuteAcconto);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 10, "VP", current.RitenuteImposta);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 11, "VP", current.RitenuteSospese);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 12, "VP", current.AddizionaleRegionaleAcconto);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 13, "VP", current.AddizionaleRegionaleImposta);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 14, "VP", current.AddizionaleRegionaleSospesa);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 15, "VP", current.AddizionaleComunaleAcconto);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 16, "VP", current.AddizionaleComunaleImposta);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 17, "VP", current.AddizionaleComunaleSospesa);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 18, "VP", current.ImponibileAnniPrecedenti);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 19, "VP", current.RitenuteAnniPrecedenti);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 20, "VP", current.SpeseRimborsate);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 21, "VP", current.RitenuteRimborsate);
					// The second group carries the entity's tax code and name, then category and
					// contribution amounts up to field 39.
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 29, "CN", current.CodiceFiscaleEnte);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 30, "AN", current.DenominazioneEnte);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 32, "AN", current.CodiceAzienda);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 33, "AN", current.Categoria);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 34, "VN", current.ContributiPrevidenzialiSoggetto);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 35, "VN", current.ContributiPrevidenzialiPercipiente);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 36, "CB", current.swAltriContributi);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 37, "VN", current.ImportoAltriContributi);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 38, "VN", current.ContributiDovuti);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 39, "VN", current.ContributiVersati);
					// Fields from 52 onward hold the other-subject, tax-code and debtor blocks,
					// with the expropriation and interest pairs at 131 to 138.
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 41, "VP", current.SommePreFallimento);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 42, "VP", current.SommeCuratore);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 52, "CF", current.CodiceFiscaleAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 53, "VP", current.ImponibileAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 54, "VP", current.RitenuteAccontoAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 55, "VP", current.RitenuteImpostaAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 56, "VP", current.RitenuteSospeseAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 57, "VP", current.AddizionaleRegionaleAccontoAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 58, "VP", current.AddizionaleRegionaleImpostaAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 59, "VP", current.AddizionaleRegionaleSospesaAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 60, "VP", current.AddizionaleComunaleAccontoAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 61, "VP", current.AddizionaleComunaleImpostaAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 62, "VP", current.AddizionaleComunaleSospesaAltro);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 71, "CF", current.CodiceFiscale1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 72, "CF", current.CodiceFiscale2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 73, "CF", current.CodiceFiscale3);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 101, "CF", current.CodiceFiscaleDebitore1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 102, "VP", current.SommeDebitore1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 103, "VP", current.RitenuteDebitore1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 104, "VP", current.NonTassateDebitore1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 105, "CF", current.CodiceFiscaleDebitore2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 106, "VP", current.SommeDebitore2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 107, "VP", current.RitenuteDebitore2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 108, "VP", current.NonTassateDebitore2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 131, "VP", current.EsproprioSomme1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 132, "VP", current.EsproprioRitenute1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 133, "VP", current.InteressiSomme1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 134, "VP", current.InteressiRitenute1);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 135, "VP", current.EsproprioSomme2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 136, "VP", current.EsproprioRitenute2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 137, "VP", current.InteressiSomme2);
					infofloppy("AU", azienda.CodiceFiscale, progressivo2, 1, 138, "VP", current.InteressiRitenute2);
					// scrivirecord writes through the file770 parameter, not the field.
					scrivirecord(file770, recorddati);
				}
			}
		}

		public void CreaFile2019()
		{
			// Works on a copy, so filtering never changes AziendeFile itself. Constructing it
			// throws if AziendeFile is null.
			ObservableCollection<Aziende> observableCollection = new ObservableCollection<Aziende>(AziendeFile);
			if (AziendaFile != null)
			{
				observableCollection = new ObservableCollection<Aziende>(from x in observableCollection
                                                                         where x.Id == AziendaFile.Id
                                                                         select x);
			}
			// A selection rebuilds the list from the full AziendeFile and discards the AziendaFile
			// filter above. Ids with no matching company are skipped, and a repeated id adds the
			// same company twice.
			if (SelezioneAnagraficaFile != null)
			{
				observableCollection = new ObservableCollection<Aziende>();
				foreach (int item2 in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio)
				{
					int idazienda = item2;
					Aziende aziende = AziendeFile.FirstOrDefault((Aziende x) => x.Id == idazienda);
					if (aziende != null)
					{
						observableCollection.Add(aziende);
					}
				}
			}
			// Prefix built from the last two digits of AnnoRedditi plus one. For 2018,
			// Substring(2) gives "18", which becomes 19 and then "77019".
			string text = "770" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1);
			// Null when no single company is chosen, so the file name gets no company suffix.
			int? suffissofornitura = AziendaFile?.Codice;
			string descrizioneAnagrafica = SelezioneAnagraficaFile?.Descrizione;
			nomefile = Entratel.NomeFileTelematici(text, suffissofornitura, AnnoRedditi + 1, null, null, descrizioneAnagrafica);
			// Creates the file, or overwrites one with the same name.
			file770 = new StreamWriter(nomefile);
			totb = 0;
			totd = 0;
			tote = 0;
			totf = 0;
			totg = 0;
			toth = 0;
			toti = 0;
			totj = 0;
			totc = 0;
			// The A record is the letter A, 14 filler characters and the fixed code 77019, then
			// the supplier type, the supplier's tax code padded to 16, 483 filler characters and
			// eight zeros.
			StringBuilder stringBuilder = new StringBuilder("A" + filler(14) + "77019");
			if (StudioFornitore != null)
			{
				stringBuilder.Append(StudioFornitore.TipoFornitore);
				// PadRight pads but never truncates, so a tax code longer than 16 characters would
				// push every later field to the right.
				stringBuilder.Append(StudioFornitore.CodiceFiscale.PadRight(16));
			}
			else
			{
				stringBuilder.Append(StudioCorrente.TipoFornitore);
				stringBuilder.Append(StudioCorrente.CodiceFiscale.PadRight(16));
			}
			stringBuilder.Append(filler(483));
			stringBuilder.Append("00000000");
			scrivirecord(file770, stringBuilder);
			// Companies are processed in order of RagionprineVane.
			foreach (Aziende item in observableCollection.OrderBy((Aziende x) => x.RagionprineVane))
			{
				Frontespizio770 frontespizio = provider.GetFrontespizio(item.Id, AnnoRedditi);
				// A company with none of the ST, SV, SX or SY flags set and no
				// NonTrasmissioneQuadri value is skipped without a record.
				if (frontespizio.swQuadroST.GetValueOrDefault() || frontespizio.swQuadroSV.GetValueOrDefault() || frontespizio.swQuadroSX.GetValueOrDefault() || frontespizio.swQuadroSY.GetValueOrDefault() || frontespizio.NonTrasmissioneQuadri.HasValue)
				{
					StringBuilder sbversamenti = new StringBuilder();
					// If the pre-check fails, its message text is shown and the company is skipped
					// before any of its records are written. The flush still pushes earlier
					// records to disk.
					if (!provider.CanCreateFile(item.Id, out sbversamenti))
					{
						System.Windows.MessageBox.Show(sbversamenti.ToString());
						file770.Flush();
						continue;
					}
					AziendaStampa datiAnagraficiAzienda = provider.GetDatiAnagraficiAzienda(item.Id, AnnoRedditi);
					StringaStampa = "Creazione record di testata del volume";
					StringaStampa = "Creazione record tipo B " + item.RagionprineVane;
					// A null tax code becomes empty and is stored back on the company, so its
					// 16-character field is all spaces.
					if (item.CodiceFiscale == null)
					{
						item.CodiceFiscale = string.Empty;
					}
					// The B record starts with the company tax code, module number 00000001, 48
					// filler characters, the CodiceFiscaleZENRELOR code and a 1.
					stringBuilder = new StringBuilder("B" + item.CodiceFiscale.PadRight(16));
					stringBuilder.Append("00000001");
					stringBuilder.Append(filler(48));
					stringBuilder.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
					stringBuilder.Append("1");
					// Corrective or supplementary returns write IdentificativoInvio padded to 17
					// and ProgressivoInvio padded to 6. Otherwise zeros of the same widths go in,
					// so later positions do not move.
					if (frontespizio.swCorrettivaTermini.GetValueOrDefault() || frontespizio.swIntegrativa.GetValueOrDefault())
					{
						// Null text fields here and below are replaced with empty strings on the
						// frontispiece object itself, not only in the output.
						if (frontespizio.IdentificativoInvio == null)
						{
							frontespizio.IdentificativoInvio = string.Empty;
						}
						stringBuilder.Append(frontespizio.IdentificativoInvio.PadRight(17));
						if (frontespizio.ProgressivoInvio == null)
						{
							frontespizio.ProgressivoInvio = string.Empty;
						}
						stringBuilder.Append(frontespizio.ProgressivoInvio.PadRight(6));
					}
					else
					{
						stringBuilder.Append("00000000000000000");
						stringBuilder.Append("000000");
					}
					stringBuilder.Append((frontespizio.swCorrettivaTermini.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swIntegrativa.GetValueOrDefault() ? "1" : "0"));
					// The company and representative blocks are appended exactly as the provider
					// returns them, so their widths depend on the provider.
					stringBuilder.Append(provider.DatiAnagraficiAzienda2018(item.Id, AnnoRedditi, frontespizio.EventiEccezionali));
					stringBuilder.Append(provider.DatiRappresentante(item.Id, AnnoRedditi));
					stringBuilder.Append(string.Empty.PadRight(14));
					// TipologiaInvio defaults to 1. The value is written with ToString, so a value
					// of 10 or more would take two characters.
					stringBuilder.Append((!frontespizio.TipologiaInvio.HasValue) ? "1" : frontespizio.TipologiaInvio.Value.ToString());
					stringBuilder.Append("0000000000");
					stringBuilder.Append((frontespizio.swQuadroST.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swQuadroSV.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swQuadroSX.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swQuadroSY.GetValueOrDefault() ? "1" : "0"));
					// flag is kept after the B record is written, because it also decides whether
					// the J section is produced.
					bool flag = provider.EsisteSS(item.Id, AnnoRedditi);
					if (flag)
					{
						stringBuilder.Append("1");
					}
					else
					{
						stringBuilder.Append("0");
					}
					stringBuilder.Append("0");
					stringBuilder.Append((frontespizio.swDipendente.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swAutonomo.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append("000");
					if (frontespizio.CodiceFiscaleAltroSoggetto == null)
					{
						frontespizio.CodiceFiscaleAltroSoggetto = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleAltroSoggetto.PadRight(16));
					stringBuilder.Append((frontespizio.swSostitutoGestioneSeparata1.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataLD.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataLA.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataCapitali.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataLocazioni.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataAltre.GetValueOrDefault() ? "1" : "0"));
					if (frontespizio.CodiceFiscaleAltroSoggetto2 == null)
					{
						frontespizio.CodiceFiscaleAltroSoggetto2 = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleAltroSoggetto2.PadRight(16));
					stringBuilder.Append((frontespizio.swSostitutoGestioneSeparata2.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataLD2.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataLA2.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataCapitali2.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataLocazioni2.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swSeparataAltre2.GetValueOrDefault() ? "1" : "0"));
					stringBuilder.Append((frontespizio.swIncaricatoGestioneSeparata.GetValueOrDefault() ? "1" : "0"));
					// A missing NonTrasmissioneQuadri is written as 0, even though having a value
					// alone is enough to select the company.
					stringBuilder.Append((!frontespizio.NonTrasmissioneQuadri.HasValue) ? "0" : frontespizio.NonTrasmissioneQuadri.Value.ToString());
					stringBuilder.Append((frontespizio.swFirmaDichiarazione.GetValueOrDefault() ? "1" : "0"));
					// Each of the five auditors fills three fields: the tax code padded to 16, the
					// subject digit or 0, and 1 when the code is non-empty. Nulls were already
					// turned into empty strings, so that last test is just empty versus non-empty.
					if (frontespizio.CodiceFiscaleRevisore1 == null)
					{
						frontespizio.CodiceFiscaleRevisore1 = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleRevisore1.PadRight(16));
					stringBuilder.Append(frontespizio.SoggettoRevisore1.HasValue ? frontespizio.SoggettoRevisore1.Value.ToString("0") : "0");
					stringBuilder.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore1) ? "0" : "1");
					if (frontespizio.CodiceFiscaleRevisore2 == null)
					{
						frontespizio.CodiceFiscaleRevisore2 = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleRevisore2.PadRight(16));
					stringBuilder.Append(frontespizio.SoggettoRevisore2.HasValue ? frontespizio.SoggettoRevisore2.Value.ToString("0") : "0");
					stringBuilder.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore2) ? "0" : "1");
					if (frontespizio.CodiceFiscaleRevisore3 == null)
					{
						frontespizio.CodiceFiscaleRevisore3 = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleRevisore3.PadRight(16));
					stringBuilder.Append(frontespizio.SoggettoRevisore3.HasValue ? frontespizio.SoggettoRevisore3.Value.ToString("0") : "0");
					stringBuilder.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore3) ? "0" : "1");
					if (frontespizio.CodiceFiscaleRevisore4 == null)
					{
						frontespizio.CodiceFiscaleRevisore4 = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleRevisore4.PadRight(16));
					stringBuilder.Append(frontespizio.SoggettoRevisore4.HasValue ? frontespizio.SoggettoRevisore4.Value.ToString("0") : "0");
					stringBuilder.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore4) ? "0" : "1");
					if (frontespizio.CodiceFiscaleRevisore5 == null)
					{
						frontespizio.CodiceFiscaleRevisore5 = string.Empty;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleRevisore5.PadRight(16));
					stringBuilder.Append(frontespizio.SoggettoRevisore5.HasValue ? frontespizio.SoggettoRevisore5.Value.ToString("0") : "0");
					stringBuilder.Append(string.IsNullOrEmpty(frontespizio.CodiceFiscaleRevisore5) ? "0" : "1");
					stringBuilder.Append((frontespizio.swAttestazione.GetValueOrDefault() ? "1" : "0"));
					// Fixed-width blank areas with a 00 pair in between, written so the fields
					// after them keep their positions.
					stringBuilder.Append(string.Empty.PadRight(123));
					stringBuilder.Append(string.Empty.PadRight(24));
					stringBuilder.Append(string.Empty.PadRight(20));
					stringBuilder.Append(string.Empty.PadRight(40));
					stringBuilder.Append("00");
					stringBuilder.Append(string.Empty.PadRight(4));
					stringBuilder.Append(string.Empty.PadRight(5));
					stringBuilder.Append(string.Empty.PadRight(15));
					stringBuilder.Append(string.Empty.PadRight(35));
					stringBuilder.Append(string.Empty.PadRight(10));
					stringBuilder.Append(string.Empty.PadRight(35));
					stringBuilder.Append(string.Empty.PadRight(24));
					stringBuilder.Append(string.Empty.PadRight(3));
					stringBuilder.Append(string.Empty.PadRight(83));
					// One flag fills two characters, 11 or 00.
					stringBuilder.Append((frontespizio.swAvvisoIntermediario.GetValueOrDefault() ? "11" : "00"));
					stringBuilder.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));
					// Defaults used when there is no IdCaf. GetDatiCaf replaces both when an IdCaf
					// is present.
					string caf = string.Empty;
					string codiceCaf = "00000";
					if (frontespizio.IdCaf.HasValue)
					{
						provider.GetDatiCaf(frontespizio.IdCaf.Value, out caf, out codiceCaf);
					}
					// This five-character area is always written as blanks.
					stringBuilder.Append(string.Empty.PadRight(5));
					stringBuilder.Append(frontespizio.ImpegnoATrasmettere.HasValue ? frontespizio.ImpegnoATrasmettere.Value.ToString() : "0");
					// The date is written as day, month and four-digit year, or eight zeros when
					// absent.
					stringBuilder.Append(frontespizio.DataImpegno.HasValue ? frontespizio.DataImpegno.Value.ToString("ddMMyyyy") : "00000000");
					stringBuilder.Append((frontespizio.swFirmaIntermediario.GetValueOrDefault() ? "1" : "0"));
					bool presenzavisto = false;
					// With no CAF code, the 16-character field is blank and the 11-character field
					// is zero-filled.
					if (string.IsNullOrEmpty(caf))
					{
						stringBuilder.Append(string.Empty.PadRight(16));
						stringBuilder.Append("00000000000");
					}
					else
					{
						// A 16-character CAF code goes in the 16-character field with the
						// 11-character field zeroed. Any other length goes in the 11-character
						// field with the first one blank. A code longer than 11 characters but not
						// 16 overflows bridator field.
						if (caf.Length == 16)
						{
							stringBuilder.Append(caf.PadRight(16) + "00000000000");
						}
						else
						{
							stringBuilder.Append(string.Empty.PadRight(16) + caf.PadRight(11));
						}
						presenzavisto = true;
					}
					if (frontespizio.CodiceFiscaleProfessionistaVisto == null)
					{
						frontespizio.CodiceFiscaleProfessionistaVisto = string.Empty;
					}
					else
					{
						presenzavisto = true;
					}
					stringBuilder.Append(frontespizio.CodiceFiscaleProfessionistaVisto.PadRight(16));
					stringBuilder.Append((frontespizio.swFirmaCaf.GetValueOrDefault() ? "1" : "0"));
					scrivirecord(file770, stringBuilder);
					// The D section runs when any of SV, ST or SX is set, and it receives the
					// frontispiece's EventiEccezionali.
					if (frontespizio.swQuadroSV.GetValueOrDefault() || frontespizio.swQuadroST.GetValueOrDefault() || frontespizio.swQuadroSX.GetValueOrDefault())
					{
						StringaStampa = "Creazione record di tipo D del volume " + item.RagionprineVane;
						cfpercipiente = string.Empty;
						FileTelematicoRigoD2019(item, file770, frontespizio.EventiEccezionali);
					}
					if (frontespizio.swQuadroSY.GetValueOrDefault())
					{
						StringaStampa = "Creazione record di tipo I del volume " + item.RagionprineVane;
						cfpercipiente = string.Empty;
						FileTelematicoSY2019(item, file770);
					}
					// The J section runs when EsisteSS reported data for the company.
					if (flag)
					{
						StringaStampa = "Creazione record di tipo J del volume " + item.RagionprineVane;
						cfpercipiente = string.Empty;
						FileTelematicoSS2019(item, file770);
					}
					// Flushed after each company, so its records reach the file before the next
					// company starts.
					file770.Flush();
				}
			}
			// The closing records come after every company, followed by the final flush and close
			// of the stream.
			ChiudiFileTelematico2019(file770);
			file770.Flush();
			file770.Close();
		}
	}
}
