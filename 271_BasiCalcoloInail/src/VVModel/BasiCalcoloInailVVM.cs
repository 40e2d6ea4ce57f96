/*
 * Imports INAIL calculation data from a file the user picks and merges it into the companies
 * loaded from the provider, writing a running text report into Resoconto. Acquisizione accepts a
 * zip, which it unpacks to a per-user shared folder, a JSON file deserialized into Root, or a
 * fixed-width text file read by record type. Each record finds its company and position, creates
 * any missing position, year, artisan or contribution rows, overwrites values and marks changed
 * objects with swAggiornato. CreaPosizioneArtigiani and ControllaAltraPosizione serve the artisan
 * and contribution branches, adding positions or moving an artisan between positions of one
 * company. All changes stay in memory until a single provider.Aggiorna call at the end, after
 * which an error flag may raise a message box.
 */
using BasiCalcoloInail.DataAccess;
using BasiCalcoloInail.Model;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace BasiCalcoloInail.VVModel
{
	/// <summary>
	/// View model for the import screen; it exposes the report text and the adjustment year as
	/// bindable properties through OnPropertyChanged from its base class.
	/// </summary>
	public class BasiCalcoloInailVVM : Libreria.ZENRELORModel
	{
		public Stack<System.Windows.Controls.UserControl> ListaUC;
		/// <summary>
		/// Source of the company list (CaricaAziende) and target of the updates (AggiornaVoce2000
		/// during the text pre-pass, Aggiorna at the end).
		/// </summary>
		BasiCalcoloInailProvider provider;
		/// <summary>
		/// Backing field of the report; every += on Resoconto goes through the setter, so each
		/// appended line raises a change notification.
		/// </summary>
		string resoconto;
		public string Resoconto
		{
			get { return resoconto; }
			set
			{
				resoconto = value;
				OnPropertyChanged("Resoconto");
			}
		}
		/// <summary>
		/// Defaults to the previous calendar year, e.g. 2023 when run during 2024; JSON items and
		/// 830 records overwrite it while importing.
		/// </summary>
		int annoregolazione = DateTime.Today.Year - 1;
		public int AnnoRegolazione
		{
			get { return annoregolazione; }
			set 
			{ 
				annoregolazione = value; 
				OnPropertyChanged("AnnoRegolazione"); 
			}
		}

		/// <summary>
		/// The provider is kept for the whole life of the view model and used by every import.
		/// </summary>
		public BasiCalcoloInailVVM(BasiCalcoloInailProvider provider)
		{
			this.provider = provider;
		}

		/// <summary>
		/// Runs one whole import: pick a file, unpack it if it is a zip, parse JSON or fixed-width
		/// text into the loaded companies, then save and report. Nothing is saved if the user
		/// cancels or the file is missing.
		/// </summary>
		internal void Acquisizione()
		{
			// Cleared before any early return, so a cancelled choice leaves an empty report
			// instead of the previous run's text.
			Resoconto = String.Empty;
			// A null result means no selection; only the first chosen path is used.
			string[] pp = Libreria.Varie.SceltaFile();
			if (pp == null) return;
			if (!File.Exists(pp[0])) return;
			var f = new FileInfo(pp[0]);
			// The test is a substring match on the lowercased extension, so ".zip" and ".ZIP" both
			// take this branch.
			if (f.Extension.ToLower().Contains("zip"))
			{
				// Extraction folder is per user (CodiceUtente) under the shared server folder, so
				// two users never unpack into the same place.
				var tempfolder = $@"\\{Libreria.InfoGlobali.NomeServer}\{Libreria.InfoGlobali.NomeCartellaCondivisa}\Telematici\BasiCalcoloInail\" + Libreria.InfoGlobali.CodiceUtente + @"\";
				if (!Directory.Exists(tempfolder)) Directory.CreateDirectory(tempfolder);
				// Leftover files from an earlier import are deleted first, so the search below
				// only sees what this zip contains.
				foreach (var item in Directory.GetFiles(tempfolder)) File.Delete(item);
				var zipfilename = pp[0];
				Libreria.Zip.UnZipFiles(zipfilename, tempfolder, "", false);
				var trovato = false;
				// Takes the first extracted file whose full path contains "txt" or "json"; pp[0]
				// is replaced, so the rest of the method reads the extracted file and no longer
				// sees the zip.
				foreach (var item in Directory.GetFiles(tempfolder))
				{
					if (item.Contains("txt"))
					{
						pp[0]=item;
						trovato = true;
						break;
					}
					if (item.Contains("json"))
					{
						pp[0] = item;
						trovato = true;
						break;
					}
				}
				// A zip with neither kind of file ends the import here with an error box; nothing
				// has been loaded or saved yet.
				if (!trovato)
				{
					MessageBox.Show("Nessun file di testo o json trovato all'interno del file compresso!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
					return;
				}
			}

			// Wait cursor covers loading, parsing and saving; it is set back to Arrow right after
			// provider.Aggiorna.
			Mouse.OverrideCursor = Cursors.Wait;
			// Companies are loaded once; every change below is applied to these in-memory objects
			// and persisted together at the end.
			var aziende = provider.CaricaAziende();
			// Set by any record that cannot be matched or holds an out-of-range amount; it does
			// not stop processing or saving, it only triggers the final message.
			bool ferror = false;
			Aziende a = null;
			string codicefiscale = String.Empty;
			string codfisartigiano = String.Empty;
			string siglacontributoassociativo = String.Empty;
			int pat = 0;
			int vocetariffa = 0;
			short voce = 0;
			// These locals are shared by all branches and reassigned per record; premioanticipato
			// holds a rate in some branches and a premium or advance total in others.
			decimal premioanticipato = 0, premioanticipato2 = 0, totaleanticipato = 0;
			short anno;
			int inizioinailgg = 0, inizioinailmm = 0, fineinailgg = 0, fineinailmm = 0;
			decimal riduzione;
			int remunerazionepresunta;
			// The format is chosen by whether the path contains "json"; every other file is parsed
			// as fixed-width text.
			if (pp[0].Contains("json"))
			{
				StreamReader sr = new StreamReader(pp[0]);
				string json = sr.ReadToEnd();
				// Root is expected to carry a BasiDiCalcolo list, one element per company, each
				// with optional lists of adjustment, installment, artisan, contribution and
				// advance rows.
				Root root = Newtonsoft.Json.JsonConvert.DeserializeObject<Root>(json);
				sr.Close();
				// Each item overwrites AnnoRegolazione with its own Anno, and the
				// PremioRataAnticipata branch of the same item stores its advance under that year.
				foreach (Model.BasiDiCalcolo item in root.BasiDiCalcolo)
				{
					//riassegno l'anno di regolazione
					if (AnnoRegolazione != item.Anno)AnnoRegolazione=item.Anno;
					
					//controllo se è stata trovata l'azienda
					codicefiscale = item.CodiceFiscale;
					// Companies are matched by exact tax code. A company that is not found is
					// reported and bridator whole record is skipped.
					a = aziende.FirstOrDefault(x => x.CodiceFiscale == codicefiscale);
					if (a == null)
					{
						Resoconto += codicefiscale.PadRight(17) + " <-- *** CODICE FISCALE NON TROVATO ***" + Environment.NewLine;
						ferror = true;
						continue;
					}
					// Company header in the report; with the "####" format a code of 0 prints as
					// an empty string and 12 prints as "12".
					Resoconto += codicefiscale.PadRight(17) + " Azienda " + a.Codice.ToString("####") + " " + a.RagionprineVane + Environment.NewLine;
					
					//voce regolazione
					if (item.PremioDipendentiRegolazione != null)
					{
						// Adjustment rows only update the rate: the position must already exist
						// with the same PAT number and tariff code, and the rate is stored in that
						// position's row for the row's AnnoRegolazione.
						foreach (var voceRegolazione in item.PremioDipendentiRegolazione)
						{
							pat = voceRegolazione.CodicePAT;
							voce = Convert.ToInt16(voceRegolazione.CodiceVoce);
							anno = Convert.ToInt16(voceRegolazione.AnnoRegolazione);
							premioanticipato = (voceRegolazione.TassoApplicatoInfortuni);
							// Unlike the artisan and contribution branches, a missing position is
							// not created here; it is reported and flagged as an error.
							var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == voce);
							if (posizione == null)
							{
								Resoconto += " [ERRORE] " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce regolazione inesistente" + Environment.NewLine;
								ferror = true;
							}
							else
							{
								// A missing year row is created with Id 0 and attached to the
								// position only after its values are set, by the Id == 0 check
								// below.
								var annoinail = posizione.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
								if (annoinail == null)
								{
									annoinail = new Aziendeinailposizionianno();
									annoinail.IdInailPosizioni = posizione.Id;
									annoinail.Anno = anno;
								}
								//TASSO
								if (Libreria.FunzioniNumeriche.ToDecimal(annoinail.Tasso) != premioanticipato)
								{
									annoinail.Tasso = premioanticipato;
									Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce regolazione aggiornata" + Environment.NewLine;
									annoinail.swAggiornato = true;
								}
								else
								{
									Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce regolazione già aggiornata" + Environment.NewLine;
								}
								// Id 0 marks a row that is not yet stored, so a new year row joins
								// DatiAnnuali here and reaches the database with the final
								// Aggiorna call.
								if (annoinail.Id == 0) posizione.DatiAnnuali.Add(annoinail);
							}
						}
					}

					
					//voce rata
					if (item.PremioDipendentiRata != null)
					{
						// Installment rows follow the same steps as adjustment rows but take the
						// year from AnnoRata and report "rata" instead of "regolazione".
						foreach (var voceRata in item.PremioDipendentiRata)
						{
							pat = voceRata.CodicePAT;
							voce = Convert.ToInt16(voceRata.CodiceVoce);
							anno = Convert.ToInt16(voceRata.AnnoRata);
							premioanticipato = (voceRata.TassoApplicatoInfortuni);
							var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == voce);
							if (posizione == null)
							{
								Resoconto += " [ERRORE] " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce rata inesistente" + Environment.NewLine;
								ferror = true;
							}
							else
							{
								var annoinail = posizione.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
								if (annoinail == null)
								{
									annoinail = new Aziendeinailposizionianno();
									annoinail.IdInailPosizioni = posizione.Id;
									annoinail.Anno = anno;
								}
								//TASSO
								if (Libreria.FunzioniNumeriche.ToDecimal(annoinail.Tasso) != premioanticipato)
								{
									annoinail.Tasso = premioanticipato;
									Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce rata aggiornata" + Environment.NewLine;
									annoinail.swAggiornato = true;
								}
								else
								{
									Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce rata già aggiornata" + Environment.NewLine;
								}
								if (annoinail.Id == 0) posizione.DatiAnnuali.Add(annoinail);
							}
						}
					}
					
					//voce artigiani regolazione
					if (item.PremioSoggettiAutonomiRegolazione != null)
					{
						// Artisan adjustment rows: the position is found by PAT and tariff code or
						// created, then the artisan is found by tax code on that position, moved
						// over from a no-tariff position of the same PAT, or created.
						foreach (var voceArtigiani in item.PremioSoggettiAutonomiRegolazione)
						{
							pat = voceArtigiani.CodicePAT;
							codfisartigiano = voceArtigiani.CodiceFiscaleAssicurato;
							vocetariffa = Convert.ToInt16(voceArtigiani.CodiceVoce);
							anno = Convert.ToInt16(voceArtigiani.AnnoRegolazione);
							var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == vocetariffa);
							// CreaPosizioneArtigiani adds the new position to the company and
							// writes a report line, so later rows for the same PAT and code find
							// it.
							if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, vocetariffa);
							var artigiano = posizione.DatiArtigiani.FirstOrDefault(x => x.CodiceFiscale == codfisartigiano);
							// ControllaAltraPosizione returns null when no position of the same
							// PAT without a tariff code holds this tax code; only then is a new
							// artisan built.
							if (artigiano == null) artigiano = ControllaAltraPosizione(a, codfisartigiano, posizione);
							if (artigiano == null)
							{
								artigiano = new Aziendeinailartigiani();
								artigiano.IdInailPosizioni = posizione.Id;
								artigiano.CodiceFiscale = codfisartigiano;
								posizione.DatiArtigiani.Add(artigiano);
								artigiano.swAggiornato = true;
							}
							// A start date is stored only when it is not 1 January, e.g.
							// 2023-03-15 is saved while 2023-01-01 leaves DataInizio as it was.
							DateTime d = Convert.ToDateTime(voceArtigiani.DataInizioValidita);
							if ((d.Day != 1) || (d.Month != 1))
							{
								artigiano.DataInizio = d;
								artigiano.swAggiornato = true;
							}
							// Likewise the end date is stored only when it is not 31 December.
							d = Convert.ToDateTime(voceArtigiani.DataFineValidita);
							if ((d.Day != 31) || (d.Month != 12))
							{
								artigiano.DataFine = d;
								artigiano.swAggiornato = true;
							}
							// The (int) cast drops any fractional part of the conventional pay
							// before the comparison below.
							int remunerazione = (int)voceArtigiani.RetribuzioniConvenzionali;
							premioanticipato = voceArtigiani.PremioDelPeriodo;
							
							//dati annuali
							var annoinail = artigiano.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
							if (annoinail == null)
							{
								annoinail = new Aziendeinailartigianianno();
								annoinail.IdInailArtigiani = artigiano.Id;
								annoinail.Anno = anno;
							}
							// Pay and premium are compared together; if either differs both are
							// overwritten and both the year row and the artisan are flagged for
							// saving.
							if ((annoinail.RetribuzioneConvenzionale != remunerazione) || (annoinail.Premio != premioanticipato))
							{
								annoinail.RetribuzioneConvenzionale = remunerazione;
								annoinail.Premio = premioanticipato;
								annoinail.swAggiornato = true;
								artigiano.swAggiornato = true;
								Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati regolazione aggiornati" + Environment.NewLine;
							}
							else
							{
								Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati regolazione già aggiornati" + Environment.NewLine;
							}
							// A new year row is attached to the artisan only here, after its
							// values are set.
							if (annoinail.Id == 0) artigiano.DatiAnnuali.Add(annoinail);
						}
					}
					
					//voce artigiani rata
					if (item.PremioSoggettiAutonomiRata != null)
					{
						// Artisan installment rows repeat the adjustment steps with the year from
						// AnnoRata and without touching the start and end dates.
						foreach (var voceArtigiani in item.PremioSoggettiAutonomiRata)
						{
							pat = voceArtigiani.CodicePAT;
							codfisartigiano = voceArtigiani.CodiceFiscaleAssicurato;
							vocetariffa = Convert.ToInt16(voceArtigiani.CodiceVoce);
							anno = Convert.ToInt16(voceArtigiani.AnnoRata);
							var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == vocetariffa);
							if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, vocetariffa);
							var artigiano = posizione.DatiArtigiani.FirstOrDefault(x => x.CodiceFiscale == codfisartigiano);
							if (artigiano == null) artigiano = ControllaAltraPosizione(a, codfisartigiano, posizione);
							if (artigiano == null)
							{
								artigiano = new Aziendeinailartigiani();
								artigiano.IdInailPosizioni = posizione.Id;
								artigiano.CodiceFiscale = codfisartigiano;
								posizione.DatiArtigiani.Add(artigiano);
								artigiano.swAggiornato = true;
							}
							int remunerazione = (int)voceArtigiani.RetribuzioniConvenzionali;
							premioanticipato = voceArtigiani.PremioDelPeriodo;

							//dati annuali
							var annoinail = artigiano.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
							if (annoinail == null)
							{
								annoinail = new Aziendeinailartigianianno();
								annoinail.IdInailArtigiani = artigiano.Id;
								annoinail.Anno = anno;
							}
							if ((annoinail.RetribuzioneConvenzionale != remunerazione) || (annoinail.Premio != premioanticipato))
							{
								annoinail.RetribuzioneConvenzionale = remunerazione;
								annoinail.Premio = premioanticipato;
								annoinail.swAggiornato = true;
								artigiano.swAggiornato = true;
								Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati rata aggiornati" + Environment.NewLine;
							}
							else
							{
								Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati rata già aggiornati" + Environment.NewLine;
							}
							if (annoinail.Id == 0) artigiano.DatiAnnuali.Add(annoinail);
						}
					}

					//contributi associativi
					if (item.PremioContributiAssociativiRegolazione != null)
					{
						foreach (var contributi in item.PremioContributiAssociativiRegolazione)
						{
							pat = contributi.CodicePAT;
							siglacontributoassociativo = contributi.SiglaContributoAssociativo;

							// Contribution rows belong to the position with this PAT and no tariff
							// code (null or 0); if none exists one is created with a null code.
							var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && (x.VoceTariffa == null || x.VoceTariffa==0));
							if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat,null);
							// Rows are matched by Sigla; the description is written only when the
							// row is created.
							var riga = posizione.DatiContributi.FirstOrDefault(x => x.Sigla == siglacontributoassociativo);
							if (riga == null)
							{
								riga = new Aziendeinailcontributi();
								riga.IdInailPosizioni = posizione.Id;
								riga.Sigla = siglacontributoassociativo;
								riga.Descrizione = contributi.DescrizioneContributo;
								posizione.DatiContributi.Add(riga);
							}
							// All contribution values are overwritten and the row is flagged on
							// every pass, with no check for changes, so it is always reported as
							// updated.
							riga.CodiceF24 = contributi.CodicePerF24;
							riga.FormaEsazione = contributi.CodiceEsazioneContributo;
							riga.Aliquota = contributi.Aliquota;
							riga.ImportoMinimo = Convert.ToDecimal(contributi.ImportoMinimo);
							riga.ImportoMassimo = Convert.ToDecimal(contributi.ImportoMassimo);
							// The maximum amount is capped at 9999, e.g. 15000 from the file is
							// stored as 9999.
							if (riga.ImportoMassimo > Convert.ToDecimal(9999)) riga.ImportoMassimo = Convert.ToDecimal(9999);
							riga.QuotaFissa = Convert.ToDecimal(contributi.QuotaFissa);
							riga.ImportoAnticipato = Convert.ToDecimal(contributi.TotaleImportoPagato);

							Resoconto += "          " + pat.ToString("00000000").PadRight(9) + siglacontributoassociativo + " contributo associativo regolazione aggiornato" + Environment.NewLine;
							riga.swAggiornato=true;
						}
					}

					//contributi associativi rata
					if (item.PremioContributiAssociativiRata != null)
					{
						foreach (var contributi in item.PremioContributiAssociativiRata)
						{
							pat = contributi.CodicePAT;
							siglacontributoassociativo = contributi.SiglaContributoAssociativo;

							var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && (x.VoceTariffa == null || x.VoceTariffa == 0));
							if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, null);
							var riga = posizione.DatiContributi.FirstOrDefault(x => x.Sigla == siglacontributoassociativo);
							if (riga == null)
							{
								riga = new Aziendeinailcontributi();
								riga.IdInailPosizioni = posizione.Id;
								riga.Sigla = siglacontributoassociativo;
								riga.Descrizione = contributi.DescrizioneContributo;
								posizione.DatiContributi.Add(riga);
							}
							riga.CodiceF24 = contributi.CodicePerF24;
							riga.FormaEsazione = contributi.CodiceEsazioneContributo;
							// The installment branch takes bridator rate from RatAliquota and leaves
							// ImportoAnticipato unchanged.
							riga.Aliquota = contributi.RatAliquota;
							riga.ImportoMinimo = Convert.ToDecimal(contributi.ImportoMinimo);
							riga.ImportoMassimo = Convert.ToDecimal(contributi.ImportoMassimo);
							if (riga.ImportoMassimo > Convert.ToDecimal(9999)) riga.ImportoMassimo = Convert.ToDecimal(9999);
							riga.QuotaFissa = Convert.ToDecimal(contributi.QuotaFissa);

							Resoconto += "          " + pat.ToString("00000000").PadRight(9) + siglacontributoassociativo + " contributo associativo rata aggiornato" + Environment.NewLine;
							riga.swAggiornato = true;
						}
					}

					//premi anticipati in sede di speciali aziende
					if (item.PremioRataAnticipata != null)
					{
						// Sums ImportoTotaleAnticipato over entries of policy type "DI" or "AA"
						// only, e.g. DI 100.00 plus AA 50.00 plus another type 30.00 gives 150.00.
						premioanticipato = 0;
						foreach (var datipremianticipati in item.PremioRataAnticipata)
						{
							if (datipremianticipati.TipoPolizza != "DI" && datipremianticipati.TipoPolizza !="AA") continue;
							premioanticipato += datipremianticipati.ImportoTotaleAnticipato;
						}
						// A zero total writes nothing, so an advance already stored for the year
						// is kept.
						if (premioanticipato != 0)
						{
							var annoinail = a.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoRegolazione);
							if (annoinail == null)
							{
								annoinail = new Aziendedatiannuali();
								annoinail.IdAzienda = a.Id;
								annoinail.Anno = (short)AnnoRegolazione;
								a.DatiAnnuali.Add(annoinail);
							}
							// The company's advance for AnnoRegolazione is overwritten only when
							// it differs from the new total.
							var anticipo = Libreria.FunzioniNumeriche.ToDecimal(annoinail.ImportoAnticipatoInail);
							if (premioanticipato != anticipo)
							{
								annoinail.ImportoAnticipatoInail = premioanticipato;
								Resoconto += "          importo anticipato aggiornato" + Environment.NewLine;
								annoinail.swAggiornato = true;
							}
						}
					}
				}
			}
			else
			{
				// Text files are read twice: a first pass over 844 records renames tariff codes,
				// then a second pass reads records 810 to 890 in order.
				string[] separators = new string[] { "\r\n" };
				StreamReader sr = new StreamReader(pp[0]);
				// The whole file is split on CRLF into lines for the first pass.
				List<string> righe = new List<string>(sr.ReadToEnd().Split(separators, StringSplitOptions.None));
				sr.Close();
				// tiene solo le righe di tipo 844
				righe = new List<string>(righe.Where(x => !string.IsNullOrEmpty(x) && x.Length > 4 && x.Substring(1, 3) == "844"));
				foreach (var item in righe)
				{
					// Fixed positions, zero-based: company INAIL number at 5 for 9 characters, PAT
					// at 15 for 8, new tariff code at 32 for 4 and old code at 27 for 4.
					int ditta = Convert.ToInt32(item.Substring(5, 9));
					pat = Convert.ToInt32(item.Substring(15, 8));
					voce = Convert.ToInt16(item.Substring(32, 4));
					short voce2000 = Convert.ToInt16(item.Substring(27, 4));
					// A company that is not found is reported, but ferror is not set for this
					// record.
					var azienda = aziende.FirstOrDefault(x => x.InailNumero == ditta);
					if (azienda != null)
					{
						// The position is matched on the old code; its code becomes the new one,
						// the old one goes to VoceTariffa2000 and the change is saved at once, so
						// the second pass matches positions by the new code.
						var posizione = azienda.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == voce2000);
						if (posizione != null)
						{
							posizione.VoceTariffa2000 = voce2000;
							posizione.VoceTariffa = voce;
							provider.AggiornaVoce2000(posizione);
						}
					}
					else Resoconto += ditta.ToString().PadRight(17) + " <-- *** CODICE DITTA NON TROVATO ***" + Environment.NewLine;
				}
				// Second pass reads the file again line by line; the company picked by the last
				// 820 record stays in a for the records that follow.
				sr = new StreamReader(pp[0]);
				string s = sr.ReadLine();
				while (s != null)
				{
					if (!string.IsNullOrEmpty(s))
					{
						// Records 830 to 890 act only while a company is selected in a; they are
						// skipped after an 810 or after an 820 whose tax code was not found.
						string report = s.Substring(1, 3);
						switch (report)
						{
							// 810 clears the current company, so records up to the next 820 are
							// ignored.
							case "810":
								a = null;
								break;

							// 820 selects the company by the trimmed tax code at 76 for 16
							// characters.
							case "820":
								codicefiscale = s.Substring(76, 16).Trim();
								a = aziende.FirstOrDefault(x => x.CodiceFiscale == codicefiscale);
								// The advance total restarts for each company, so 890 amounts
								// never add across companies.
								totaleanticipato = 0;
								if (a == null)
								{
									Resoconto += codicefiscale.PadRight(17) + " <-- *** CODICE FISCALE NON TROVATO ***" + Environment.NewLine;
									ferror = true;
								}
								else Resoconto += codicefiscale.PadRight(17) + " Azienda " + a.Codice.ToString("####") + " " + a.RagionprineVane + Environment.NewLine;
								break;

							case "830":
								if (a != null)
								{
									// 830 layout: PAT at 15, tariff code at 24, year at 85, rate
									// at 57 and reduction at 126, both 5 digits in hundredths,
									// e.g. "01234" becomes 12.34.
									pat = Convert.ToInt32(s.Substring(15, 8));
									voce = Convert.ToInt16(s.Substring(24, 4));
									anno = Convert.ToInt16(s.Substring(85, 4));
									// The year of each 830 record becomes AnnoRegolazione. Record
									// 890 files bridator advance under that year, so an 890 stores into
									// the year of the last 830 read before it.
									if (AnnoRegolazione != anno) AnnoRegolazione = anno;
									premioanticipato = Convert.ToDecimal(s.Substring(57, 5)) / 100;
									riduzione = Convert.ToDecimal(s.Substring(126, 5)) / 100;
									// The position is looked up by PAT and current tariff code,
									// with a second lookup by the old code kept in VoceTariffa2000
									// for the year 2018.
									var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && (x.VoceTariffa == voce));
									// For 2018 only, a position not found by bridator current code is
									// looked up again by bridator old code.
									if (posizione==null && anno==2018) posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && (x.VoceTariffa2000==voce));
									if (posizione == null)
									{
										Resoconto += " [ERRORE] " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce regolazione inesistente" + Environment.NewLine;
										ferror = true;
									}
									else
									{
										var annoinail = posizione.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
										if (annoinail == null)
										{
											annoinail = new Aziendeinailposizionianno();
											annoinail.IdInailPosizioni = posizione.Id;
											annoinail.Anno = anno;
										}
										// A zero reduction never triggers an update nor overwrites
										// a stored reduction; only the rate or a non-zero,
										// different reduction does.
										if ((annoinail.Tasso != premioanticipato) || ((riduzione != 0) && (annoinail.RiduzioneL1472013 != riduzione)))
										{
											annoinail.Tasso = premioanticipato;
											if (riduzione != 0) annoinail.RiduzioneL1472013 = riduzione;
											Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce regolazione aggiornata" + Environment.NewLine;
											annoinail.swAggiornato = true;
										}
										else
										{
											Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce regolazione già aggiornata" + Environment.NewLine;
										}
										if (annoinail.Id == 0) posizione.DatiAnnuali.Add(annoinail);
									}
								}
								break;

							case "840":
								if (a != null)
								{
									// 840 layout: PAT at 15, tariff code at 24, year at 61 and
									// rate at 35 as 5 digits in hundredths.
									pat = Convert.ToInt32(s.Substring(15, 8));
									voce = Convert.ToInt16(s.Substring(24, 4));
									anno = Convert.ToInt16(s.Substring(61, 4));
									premioanticipato = Convert.ToDecimal(s.Substring(35, 5)) / 100;
									premioanticipato2 = 0;
									// The estimated amount at 46, 12 digits in hundredths, is read
									// only when character 59 is "S", e.g. "000012345678" becomes
									// 123456.78.
									if (s.Substring(59, 1) == "S") premioanticipato2 = Convert.ToDecimal(s.Substring(46, 12)) / 100;
									riduzione = 0;
									// Amounts above 999999 are reported and reset to 0, so they
									// leave the stored ImportoPresunto unchanged.
									if (premioanticipato2 > 999999)
									{
										premioanticipato2 = 0;
										Resoconto += " [ERRORE] " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " importo presunto troppo elevato" + Environment.NewLine;
										ferror = true;
									}
									var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == voce);
									if (posizione == null)
									{
										Resoconto += " [ERRORE] " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce rata inesistente" + Environment.NewLine;
										ferror = true;
									}
									else
									{
										var annoinail = posizione.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
										if (annoinail == null)
										{
											annoinail = new Aziendeinailposizionianno();
											annoinail.IdInailPosizioni = posizione.Id;
											annoinail.Anno = anno;
										}
										// Here riduzione is always 0, so only the rate and a
										// non-zero estimated amount can trigger an update.
										if ((annoinail.Tasso != premioanticipato) || ((premioanticipato2 != 0) && (annoinail.ImportoPresunto != premioanticipato2)) || ((riduzione != 0) && (annoinail.RiduzioneL1472013 != riduzione)))
										{
											annoinail.Tasso = premioanticipato;
											if (premioanticipato2 != 0) annoinail.ImportoPresunto = premioanticipato2;
											if (riduzione != 0) annoinail.RiduzioneL1472013 = riduzione;
											Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce rata aggiornata" + Environment.NewLine;
											annoinail.swAggiornato = true;
										}
										else
										{
											Resoconto += "          " + pat.ToString("00000000").PadRight(9) + voce.ToString("0000") + " voce rata già aggiornata" + Environment.NewLine;
										}
										if (annoinail.Id == 0) posizione.DatiAnnuali.Add(annoinail);
									}
								}
								break;

							case "850":
								if (a != null)
								{
									pat = Convert.ToInt32(s.Substring(15, 8));
									// 850 layout: PAT at 15, untrimmed 16-character tax code at
									// 24, tariff code at 104 and year at 99.
									codfisartigiano = s.Substring(24, 16);
									vocetariffa = Convert.ToInt32(s.Substring(104, 4));
									anno = Convert.ToInt16(s.Substring(99, 4));
									var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == vocetariffa);
									if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, vocetariffa);
									var artigiano = posizione.DatiArtigiani.FirstOrDefault(x => x.CodiceFiscale == codfisartigiano);
									if (artigiano == null) artigiano = ControllaAltraPosizione(a, codfisartigiano, posizione);
									if (artigiano == null)
									{
										artigiano = new Aziendeinailartigiani();
										artigiano.IdInailPosizioni = posizione.Id;
										artigiano.CodiceFiscale = codfisartigiano;
										posizione.DatiArtigiani.Add(artigiano);
										artigiano.swAggiornato = true;
									}
									// The start date is read as "MM-DD" at 46 and saved unless it
									// is "01-01"; it also overwrites anno with its year, taken
									// from 41.
									if (s.Substring(46, 5) != "01-01")
									{
										inizioinailgg = Convert.ToInt16(s.Substring(49, 2));
										inizioinailmm = Convert.ToInt16(s.Substring(46, 2));
										// Because anno is replaced here and possibly by the end
										// date below, the year row looked up afterwards is keyed
										// by the last date parsed, not by the year at 99.
										anno = Convert.ToInt16(s.Substring(41, 4));
										artigiano.DataInizio = new DateTime(anno, inizioinailmm, inizioinailgg);
										artigiano.swAggiornato = true;
									}
									if (s.Substring(57, 5) != "12-31")
									{
										fineinailgg = Convert.ToInt16(s.Substring(60, 2));
										fineinailmm = Convert.ToInt16(s.Substring(57, 2));
										anno = Convert.ToInt16(s.Substring(52, 4));
										artigiano.DataFine = new DateTime(anno, fineinailmm, fineinailgg);
										artigiano.swAggiornato = true;
									}
									// Conventional pay at 63 for 15 digits, premium at 81 for 17
									// and reduction at 139 for 5, the last two in hundredths.
									remunerazionepresunta = Convert.ToInt32(s.Substring(63, 15));
									premioanticipato = Convert.ToDecimal(s.Substring(81, 17)) / 100;
									riduzione = Convert.ToDecimal(s.Substring(139, 5)) / 100;
									var annoinail = artigiano.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
									if (annoinail == null)
									{
										annoinail = new Aziendeinailartigianianno();
										annoinail.IdInailArtigiani = artigiano.Id;
										annoinail.Anno = anno;
									}
									// The reduction counts as a change only when a value is
									// already stored, but on any update it is always overwritten,
									// zero included.
									if ((annoinail.RetribuzioneConvenzionale != remunerazionepresunta) || (annoinail.Premio != premioanticipato) || (annoinail.RiduzioneL1472013 != null && annoinail.RiduzioneL1472013 != riduzione))
									{
										annoinail.RetribuzioneConvenzionale = remunerazionepresunta;
										annoinail.Premio = premioanticipato;
										annoinail.RiduzioneL1472013 = riduzione;
										annoinail.swAggiornato = true;
										artigiano.swAggiornato = true;
										Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati regolazione aggiornati" + Environment.NewLine;
									}
									else
									{
										Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati regolazione già aggiornati" + Environment.NewLine;
									}
									if (annoinail.Id == 0) artigiano.DatiAnnuali.Add(annoinail);
								}
								break;

							case "860":
								if (a != null)
								{
									// 860 layout: PAT at 15, tax code at 24, year at 77 and tariff
									// code at 82; there are no dates, so the year row is always
									// keyed by the year at 77.
									pat = Convert.ToInt32(s.Substring(15, 8));
									vocetariffa = Convert.ToInt32(s.Substring(82, 4));
									codfisartigiano = s.Substring(24, 16);
									anno = Convert.ToInt16(s.Substring(77, 4));
									var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && x.VoceTariffa == vocetariffa);
									if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, vocetariffa);
									var artigiano = posizione.DatiArtigiani.FirstOrDefault(x => x.CodiceFiscale == codfisartigiano);
									if (artigiano == null) artigiano = ControllaAltraPosizione(a, codfisartigiano, posizione);
									if (artigiano == null)
									{
										artigiano = new Aziendeinailartigiani();
										artigiano.IdInailPosizioni = posizione.Id;
										artigiano.CodiceFiscale = codfisartigiano;
										posizione.DatiArtigiani.Add(artigiano);
										artigiano.swAggiornato = true;
									}
									// Pay at 41 for 15 digits, premium at 59 for 17 and reduction
									// at 119 for 5, the last two in hundredths.
									remunerazionepresunta = Convert.ToInt32(s.Substring(41, 15));
									premioanticipato = Convert.ToDecimal(s.Substring(59, 17)) / 100;
									riduzione = Convert.ToDecimal(s.Substring(119, 5)) / 100;
									var annoinail = artigiano.DatiAnnuali.FirstOrDefault(x => x.Anno == anno);
									if (annoinail == null)
									{
										annoinail = new Aziendeinailartigianianno();
										annoinail.IdInailArtigiani = artigiano.Id;
										annoinail.Anno = anno;
									}
									if ((annoinail.RetribuzioneConvenzionale != remunerazionepresunta) || (annoinail.Premio != premioanticipato) || (annoinail.RiduzioneL1472013 != null && annoinail.RiduzioneL1472013 != riduzione))
									{
										annoinail.RetribuzioneConvenzionale = remunerazionepresunta;
										annoinail.Premio = premioanticipato;
										annoinail.RiduzioneL1472013 = riduzione;
										annoinail.swAggiornato = true;
										artigiano.swAggiornato = true;
										Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati rata aggiornati" + Environment.NewLine;
									}
									else
									{
										Resoconto += "          " + pat.ToString("00000000").PadRight(9) + vocetariffa.ToString("0000") + codfisartigiano + " dati rata già aggiornati" + Environment.NewLine;
									}
									if (annoinail.Id == 0) artigiano.DatiAnnuali.Add(annoinail);
								}
								break;

							case "870":
								if (a != null)
								{
									// 870 layout: Sigla at 15 for 5, description at 21 for 15 and
									// PAT at 37 for 8; the position has no tariff code, as in the
									// JSON contribution branch.
									pat = Convert.ToInt32(s.Substring(37, 8));
									siglacontributoassociativo = s.Substring(15, 5);
									var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && (x.VoceTariffa == null || x.VoceTariffa == 0));
									if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, null);
									var riga = posizione.DatiContributi.FirstOrDefault(x => x.Sigla == siglacontributoassociativo);
									if (riga == null)
									{
										riga = new Aziendeinailcontributi();
										riga.IdInailPosizioni = posizione.Id;
										riga.Sigla = siglacontributoassociativo;
										riga.Descrizione = s.Substring(21, 15);
										posizione.DatiContributi.Add(riga);
									}
									// F24 code at 46, collection code at 53, rate at 57, minimum
									// at 63, maximum at 81, fixed share at 99 and advance at 117,
									// amounts in hundredths, all overwritten and flagged on every
									// record.
									riga.CodiceF24 = Convert.ToInt32(s.Substring(46, 6));
									riga.FormaEsazione = Convert.ToInt32(s.Substring(53, 3));
									riga.Aliquota = Convert.ToDecimal(s.Substring(57, 5)) / 100;
									riga.ImportoMinimo = Convert.ToDecimal(s.Substring(63, 17)) / 100;
									riga.ImportoMassimo = Convert.ToDecimal(s.Substring(81, 17)) / 100;
									if (riga.ImportoMassimo > Convert.ToDecimal(9999)) riga.ImportoMassimo = Convert.ToDecimal(9999);
									riga.QuotaFissa = Convert.ToDecimal(s.Substring(99, 17)) / 100;
									riga.ImportoAnticipato = Convert.ToDecimal(s.Substring(117, 17)) / 100;

									Resoconto += "          " + pat.ToString("00000000").PadRight(9) + siglacontributoassociativo + " contributo associativo aggiornato" + Environment.NewLine;
									riga.swAggiornato = true;
								}
								break;

							case "880":
								if (a != null)
								{
									// 880 is read like 870 but does not touch ImportoAnticipato.
									pat = Convert.ToInt32(s.Substring(37, 8));
									siglacontributoassociativo = s.Substring(15, 5);
									var posizione = a.ListaPosizioni.FirstOrDefault(x => x.Numero == pat && (x.VoceTariffa == null || x.VoceTariffa == 0));
									if (posizione == null) posizione = CreaPosizioneArtigiani(a, pat, null);
									var riga = posizione.DatiContributi.FirstOrDefault(x => x.Sigla == siglacontributoassociativo);
									if (riga == null)
									{
										riga = new Aziendeinailcontributi();
										riga.IdInailPosizioni = posizione.Id;
										riga.Sigla = siglacontributoassociativo;
										riga.Descrizione = s.Substring(21, 15);
										posizione.DatiContributi.Add(riga);
									}
									riga.CodiceF24 = Convert.ToInt32(s.Substring(46, 6));
									riga.FormaEsazione = Convert.ToInt32(s.Substring(53, 3));
									riga.Aliquota = Convert.ToDecimal(s.Substring(57, 5)) / 100;
									riga.ImportoMinimo = Convert.ToDecimal(s.Substring(63, 17)) / 100;
									riga.ImportoMassimo = Convert.ToDecimal(s.Substring(81, 17)) / 100;
									if (riga.ImportoMassimo > Convert.ToDecimal(9999)) riga.ImportoMassimo = Convert.ToDecimal(9999);
									riga.QuotaFissa = Convert.ToDecimal(s.Substring(99, 17)) / 100;

									Resoconto += "          " + pat.ToString("00000000").PadRight(9) + siglacontributoassociativo + " contributo associativo aggiornato" + Environment.NewLine;
									riga.swAggiornato = true;
								}
								break;

							case "890":
								if (a != null)
								{
									// Only policy types "DI" or "AA" at 42 count; other 890
									// records are skipped.
									if (s.Substring(42, 2) == "DI" || s.Substring(42, 2)=="AA")
									{
										var annoinail = a.DatiAnnuali.FirstOrDefault(x => x.Anno == AnnoRegolazione);
										if (annoinail == null)
										{
											annoinail = new Aziendedatiannuali();
											annoinail.IdAzienda = a.Id;
											annoinail.Anno = (short)AnnoRegolazione;
											a.DatiAnnuali.Add(annoinail);
										}
										// Each amount (15 for 17, hundredths) is added to the
										// company's running total and the total is written, e.g.
										// two records of 100.00 and 50.00 leave 150.00 stored.
										totaleanticipato += Convert.ToDecimal(s.Substring(15, 17)) / 100;
										annoinail.ImportoAnticipatoInail = totaleanticipato;
										Resoconto += "          importo anticipato aggiornato" + Environment.NewLine;
										annoinail.swAggiornato = true;
									}
								}
								break;
						}
					}
					s = sr.ReadLine();
				}
				sr.Close();
			}
			// Every company is saved in one call, whichever format was read, even when errors were
			// flagged.
			provider.Aggiorna(aziende);
			Mouse.OverrideCursor = Cursors.Arrow;
			// The error message comes only after saving; the details are in Resoconto.
			if (ferror)MessageBox.Show("Presenza di errori", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
		}

		/// <summary>
		/// Looks for the artisan by tax code among the company's positions with the same PAT number
		/// and no tariff code (0 or null). The first match is removed from its old position,
		/// repointed to the new position's Id, flagged and added there; null means no match.
		/// </summary>
		Aziendeinailartigiani? ControllaAltraPosizione(Aziende azienda, string codfisartigiano, Aziendeinailposizioni posizionenuova)
		{
			Aziendeinailartigiani? artigiano = null;
			// Only positions without a tariff code are searched, so an artisan already under
			// another tariff code of the same PAT is never moved.
			foreach (var posizione in azienda.ListaPosizioni.Where(x => x.Numero == posizionenuova.Numero && (x.VoceTariffa == 0 || x.VoceTariffa == null)))
			{
				artigiano = posizione.DatiArtigiani.FirstOrDefault(x => x.CodiceFiscale == codfisartigiano);
				if (artigiano != null)
				{
					posizione.DatiArtigiani.Remove(artigiano);
					break;
				}
			}
			// The move happens after the loop, so the collection being enumerated is not modified
			// during the search.
			if (artigiano != null)
			{
				artigiano.IdInailPosizioni = posizionenuova.Id;
				artigiano.swAggiornato = true;
				posizionenuova.DatiArtigiani.Add(artigiano);
			}
			return artigiano;
		}
		/// <summary>
		/// Builds a position for PAT pat with the given tariff code, or none for contribution
		/// positions, and adds it to the company; its Id is left unset until it is saved.
		/// </summary>
		Aziendeinailposizioni CreaPosizioneArtigiani(Aziende azienda, int pat, int? vocetariffa)
		{
			Aziendeinailposizioni c = new Aziendeinailposizioni();
			c.IdAzienda = azienda.Id;
			c.Numero = pat;
			// A null code gives a position that the contribution lookups, which accept a null or 0
			// code, find on later records.
			c.VoceTariffa = (short?)vocetariffa;
			if (vocetariffa == null) c.Descrizione = "POSIZIONE CONTRIBUTI ASSOCIATIVI";
			else c.Descrizione = "POSIZIONE ARTIGIANI";
			// All three collections start empty, so callers can add year, artisan and contribution
			// rows straight away.
			c.DatiAnnuali = new System.Collections.ObjectModel.ObservableCollection<Aziendeinailposizionianno>();
			c.DatiArtigiani = new System.Collections.ObjectModel.ObservableCollection<Aziendeinailartigiani>();
			c.DatiContributi = new System.Collections.ObjectModel.ObservableCollection<Aziendeinailcontributi>();
			// Adding to ListaPosizioni lets later records of this import find the new position
			// without creating a second one.
			azienda.ListaPosizioni.Add(c);
			Resoconto += "          " + pat.ToString("00000000").PadRight(9) + " inserita pat artigiani/contr.ass. inesistente" + Environment.NewLine;
			return c;
		}
	}
}
