/*
 * Builds the yearly declaration outputs for the companies loaded in this view-model: report
 * dialogs for tributes and declarations, a combined 770 PDF, and delivery of the per-employee CU
 * PDFs by e-mail or to a web service. The 770 print walks the selected companies and, for each,
 * appends the enabled sections to one shared MergePdf before merging them into a single file. Data
 * comes from provider, filtered by AnnoRedditi and the company or study Id. StringaStampa is
 * updated along the way as a progress text. AziendaStampa picks a single company for both the 770
 * print and the app upload.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using static Libreria.Email;
using Libreria.GestioneTabelle;
using Libreria.Interfacce;
using LibreriaPDF;
using LibreriaPDF.Model;
using LibreriaPDF.ViewModel;
using LibreriaPaghe;
using LibreriaWS;
using Main;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;

namespace DichiarazioniAnnuali.VVModel
{
	public partial class DichiarazioniAnnualiVVM : ZENRELORModel
	{
		/// <summary>
		/// Shows the tribute list for the current company and income year in a modal report dialog.
		/// </summary>
		public void ElencoTributi()
		{
			// Answering No gives the plain per-row list; Yes gives the grouped list, and both feed
			// the same report layout.
			var dd = MessageBox.Show("Vuoi la stampa dei tributi raggruppati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);

			ObservableCollection<DatoElenco> dati;
			if (dd == MessageBoxResult.No)
				dati = provider.GetElencoTributi(AziendaCorrente.Id, AnnoRedditi);
			else
				dati = provider.GetElencoTributiRaggruppati(AziendaCorrente.Id, AnnoRedditi);

			var parms = new List<ParametriReport>();
			// The report header is the company name followed by the year, e.g. "Rossi Srl" and
			// year N give "Rossi Srl N".
			parms.Add(new ParametriReport() { Nome = "Intestazione", Valore = AziendaCorrente.RagionprineVane + " " + AnnoRedditi.ToString() });
			var rpt = new ElsatixRepo("DichiarazioniAnnuali", dati, "ElencoTributi.rdlc", parms);
			rpt.ShowDialog();

		}

		/// <summary>
		/// Loads the declarations of the current study for AnnoRedditi and switches the view to the
		/// declarations list page.
		/// </summary>
		public void ElencoDichiarazioni()
		{
			// Studies are loaded only on the first call and kept; the first study becomes the
			// default, so at least one study must exist.
			if (ListaStudi == null)
				ListaStudi = provider.GetStudi();
			if (StudioCorrente == null)
				StudioCorrente = ListaStudi.First();
			DatiElencoDichiarazioni = provider.GetElencoDichiarazioni(AnnoRedditi, StudioCorrente.Id);
			// The count is stored and its change raised by name so that the bound total refreshes
			// along with the new list.
			TotaleDichiarazioniElenco = DatiElencoDichiarazioni.Count();
			this.OnPropertyChanged("TotaleDichiarazioniElenco");
			Pannello.Visibility = Visibility.Hidden;


			InfoPage.VediPage<UCElencoDichiarazioni>(this.ListaUC, this);
		}

		/// <summary>
		/// Writes the 770 PDF using the 2017 section layouts: one output file, with the cover and
		/// the ST, SV, SX and SY sections appended company by company, each one only when its
		/// switch is on.
		/// </summary>
		private void Stampa7702017()
		{
			ObservableCollection<Aziende> ListaDaStampare = null;
			if (this.OrdineStampaAziende.Codice == "C")
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende.OrderBy(x => x.Codice));
			else
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende.OrderBy(x => x.RagionprineVane));

			// When AziendaStampa is set, only the company with the same Id is printed; otherwise
			// every company in ListaAziende is printed.
			if (AziendaStampa != null)
			{
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende.Where(x => x.Id == AziendaStampa.Id));
			}
			else
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende);

			// Example: company code 7 and AnnoModello 2018 give
			// \\server\share\StampeExport\Azienda 0007\2018; without a chosen company the Azienda
			// level is left out.
			var path = $@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport";
			if (AziendaStampa != null)
				path += $@"\Azienda {AziendaStampa.Codice:0000}";
			path += $@"\{AnnoModello:0000}";
			// The folder is created only in no-view mode, where the file name is fixed and not
			// passed through Varie.SalvaFile.
			if (swSenzaVisualizzazione == true)
			{
				if (!Directory.Exists(path))
					Directory.CreateDirectory(path);
			}
			// The base name is "770" plus the model year, e.g. "7702018"; in no-view mode ".PDF"
			// is appended inside the folder built above.
			string NomePdf = "770" + AnnoModello.ToString();
			if (swSenzaVisualizzazione != true)
				NomePdf = Varie.SalvaFile(path, NomePdf, "PDF");
			else
				NomePdf = path + @"\" + NomePdf + ".PDF";
			// A null name ends the print before any file is touched.
			if (NomePdf == null) return;

			// An existing file is deleted first; if it is locked by another program, the user is
			// told and nothing is printed.
			if (File.Exists(NomePdf))
			{
				try
				{
					File.Delete(NomePdf);
				}
				catch (IOException)
				{
					MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
					return;
				}
			}


			// Each section print adds bridator pages to this one merger, so the order of the checks
			// below is the page order inside each company: cover, ST, SV, SX, SY.
			Pdf770 = new MergePdf(NomePdf);
			// Sections run in a fixed order for each company, and each one sets StringaStampa
			// before loading its data.
			foreach (var az in ListaDaStampare)
			{
				if (this.swStampaFrontespizio == true)
				{
					this.StringaStampa = "Frontespizio " + az.RagionprineVane + tipostampa;
					StampaFrontespizio2017(Pdf770, az);
				}
				if (this.swStampaST == true)
				{
					ObservableCollection<Quadrost> elencost = new ObservableCollection<Quadrost>();
					ObservableCollection<Quadrost2> elencost2 = new ObservableCollection<Quadrost2>();
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro ST...";
					elencost = provider.GetElencoST(az.Id, AnnoRedditi);
					elencost2 = provider.GetElencoST2(az.Id, AnnoRedditi);
					if (elencost is not null || elencost.Count > 0 || elencost2 is not null || elencost2.Count > 0)
					{
						// ST and ST2 rows are grouped by IdEstinto across both lists, so an
						// IdEstinto found only in ST2 still gets bridator own pages.
						ObservableCollection<int?> idestinti = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
						// Example: ST rows with IdEstinto {null, 5} and ST2 rows with {5, 9} give
						// {null, 5, 9}, and Contains keeps 5 from being added twice.
						foreach (int? idestinto in elencost2.Select(x => x.IdEstinto).Distinct())
						{
							if (!idestinti.Contains(idestinto))
								idestinti.Add(idestinto);
						}
						// OrderBy puts null first, so rows with no IdEstinto print before the
						// numbered ones; each pass receives only the ST and ST2 rows for that
						// IdEstinto.
						foreach (int? idestinto in idestinti.OrderBy(x => x))
						{
							stampaST2017(Pdf770, az, new ObservableCollection<Quadrost>(elencost.Where(x => x.IdEstinto == idestinto)), new ObservableCollection<Quadrost2>(elencost2.Where(x => x.IdEstinto == idestinto)), idestinto);
						}

					}
				}
				if (this.swStampaSV == true)
				{
					ObservableCollection<Quadrosv> elencosv = new ObservableCollection<Quadrosv>();
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro SV...";
					elencosv = provider.GetElencoSV(az.Id, AnnoRedditi);
					if (elencosv is not null || elencosv.Count > 0)
					{
						// SV rows are split by IdEstinto in the same way, one stampaSV2017 call
						// per distinct value, null first.
						ObservableCollection<int?> idestinti = new ObservableCollection<int?>(elencosv.Select(x => x.IdEstinto).Distinct());
						foreach (int? idestinto in idestinti.OrderBy(x => x))
						{
							stampaSV2017(Pdf770, az, new ObservableCollection<Quadrosv>(elencosv.Where(x => x.IdEstinto == idestinto)), idestinto);
						}
					}
				}
				if (this.swStampaSX == true)
				{
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro SX...";
					// SX has one header per company and year; its detail rows are fetched by the
					// header Id, and the section is skipped when there is no header.
					Testatasx testasx = provider.GetQuadroSX(az.Id, AnnoRedditi);
					if (testasx is not null)
					{
						ObservableCollection<Dettagliosx> righisx = provider.GetRighiSX(testasx.Id);
						stampaSX2017(Pdf770, az, testasx, righisx);
					}
				}
				if (this.swStampaSY == true)
				{
					Quadrosy quadrosy = new Quadrosy();
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro SY...";
					quadrosy = provider.GetQuadroSY(az.Id, AnnoRedditi);
					// A returned SY record with Id 0 counts as no data, so the section is skipped.
					if (quadrosy is not null && quadrosy.Id != 0)
					{

						stampaSY(Pdf770, az, quadrosy);
					}

				}
			}
			StringaStampa = "Preparazione file Pdf...";
			// The merge runs only when at least one section added a file to the merger.
			if (Pdf770.GetFileCount() != 0)
				Pdf770.MergeDocs();
			// The finished PDF is opened only when the no-view switch is off.
			if (this.swsenzavisualizzazione != true)
			{
				StringaStampa = "Apertura file Pdf...";
				Varie.ProcessStart(NomePdf);
			}
		}
		/// <summary>
		/// Same flow as the 2017 print, but the cover, ST, SV and SX sections use their 2018
		/// layouts; SY uses the same stampaSY.
		/// </summary>
		private void Stampa7702018()
		{
			ObservableCollection<Aziende> ListaDaStampare = null;
			if (this.OrdineStampaAziende.Codice == "C")
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende.OrderBy(x => x.Codice));
			else
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende.OrderBy(x => x.RagionprineVane));

			if (AziendaStampa != null)
			{
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende.Where(x => x.Id == AziendaStampa.Id));
			}
			else
				ListaDaStampare = new ObservableCollection<Aziende>(this.ListaAziende);

			var path = $@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport";
			if (AziendaStampa != null)
				path += $@"\Azienda {AziendaStampa.Codice:0000}";
			path += $@"\{AnnoModello:0000}";
			if (swSenzaVisualizzazione == true)
			{
				if (!Directory.Exists(path))
					Directory.CreateDirectory(path);
			}
			string NomePdf = "770" + AnnoModello.ToString();
			if (swSenzaVisualizzazione != true)
				NomePdf = Varie.SalvaFile(path, NomePdf, "PDF");
			else
				NomePdf = path + @"\" + NomePdf + ".PDF";
			if (NomePdf == null) return;

			if (File.Exists(NomePdf))
			{
				try
				{
					File.Delete(NomePdf);
				}
				catch (IOException)
				{
					MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
					return;
				}
			}


			Pdf770 = new MergePdf(NomePdf);
			foreach (var az in ListaDaStampare)
			{
				if (this.swStampaFrontespizio == true)
				{
					this.StringaStampa = "Frontespizio " + az.RagionprineVane + tipostampa;
					StampaFrontespizio2018(Pdf770, az);
				}
				if (this.swStampaST == true)
				{
					ObservableCollection<Quadrost> elencost = new ObservableCollection<Quadrost>();
					ObservableCollection<Quadrost2> elencost2 = new ObservableCollection<Quadrost2>();
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro ST...";
					elencost = provider.GetElencoST(az.Id, AnnoRedditi);
					elencost2 = provider.GetElencoST2(az.Id, AnnoRedditi);
					if (elencost is not null || elencost.Count > 0 || elencost2 is not null || elencost2.Count > 0)
					{
						ObservableCollection<int?> idestinti = new ObservableCollection<int?>(elencost.Select(x => x.IdEstinto).Distinct());
						foreach (int? idestinto in elencost2.Select(x => x.IdEstinto).Distinct())
						{
							if (!idestinti.Contains(idestinto))
								idestinti.Add(idestinto);
						}
						foreach (int? idestinto in idestinti.OrderBy(x => x))
						{
							stampaST2018(Pdf770, az, new ObservableCollection<Quadrost>(elencost.Where(x => x.IdEstinto == idestinto)), new ObservableCollection<Quadrost2>(elencost2.Where(x => x.IdEstinto == idestinto)), idestinto);
						}

					}
				}
				if (this.swStampaSV == true)
				{
					ObservableCollection<Quadrosv> elencosv = new ObservableCollection<Quadrosv>();
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro SV...";
					elencosv = provider.GetElencoSV(az.Id, AnnoRedditi);
					if (elencosv is not null || elencosv.Count > 0)
					{
						ObservableCollection<int?> idestinti = new ObservableCollection<int?>(elencosv.Select(x => x.IdEstinto).Distinct());
						foreach (int? idestinto in idestinti.OrderBy(x => x))
						{
							stampaSV2018(Pdf770, az, new ObservableCollection<Quadrosv>(elencosv.Where(x => x.IdEstinto == idestinto)), idestinto);
						}
					}
				}
				if (this.swStampaSX == true)
				{
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro SX...";
					Testatasx testasx = provider.GetQuadroSX(az.Id, AnnoRedditi);
					if (testasx is not null)
					{
						ObservableCollection<Dettagliosx> righisx = provider.GetRighiSX(testasx.Id);
						stampaSX2018(Pdf770, az, testasx, righisx);
					}
				}
				if (this.swStampaSY == true)
				{
					Quadrosy quadrosy = new Quadrosy();
					StringaStampa = az.RagionprineVane + " - Caricamento dati quadro SY...";
					quadrosy = provider.GetQuadroSY(az.Id, AnnoRedditi);
					if (quadrosy is not null && quadrosy.Id != 0)
					{

						stampaSY(Pdf770, az, quadrosy);
					}

				}
			}
			StringaStampa = "Preparazione file Pdf...";
			if (Pdf770.GetFileCount() != 0)
				Pdf770.MergeDocs();
			if (this.swsenzavisualizzazione != true)
			{
				StringaStampa = "Apertura file Pdf...";
				Varie.ProcessStart(NomePdf);
			}
		}

		/// <summary>
		/// Properties bound by the e-mail window; each setter stores the value and raises change
		/// notification under its own name.
		/// </summary>
		public AccountUtente AccountInvio { get => accountinvio; set { accountinvio = value; this.OnPropertyChanged("AccountInvio"); } }
		public ObservableCollection<DatiEmail> DipendentiEmail { get => dipendentiemail; set { dipendentiemail = value; OnPropertyChanged("DipendentiEmail"); } }
		public ObservableCollection<DatoAPPCedolino> DipendentiApp { get => dipendentiapp; set { dipendentiapp = value; OnPropertyChanged("DipendentiApp"); } }
		public ObservableCollection<AccountUtente> Accounts { get => accounts; set { accounts = value; OnPropertyChanged("Accounts"); } }

		/// <summary>
		/// Loads the employees that have a split CU PDF and, if they are found, opens the e-mail
		/// window over this view-model.
		/// </summary>
		public void InviaEmail()
		{
			DipendentiEmail = caricaDipendentiEmail();

			// A null list means the split CU PDFs were not found, so the user is pointed to the
			// PDF Singoli CU function first.
			if (DipendentiEmail == null)
			{
				MessageBox.Show("Impossibile trovare i pdf delle singole CU. Per elaborarli avviare la funzione PDF Singoli CU");
			}
			else
			{
				Accounts = LeggiAccounts();
				var wgest = new WPfEmail(this);
				wgest.WindowStartupLocation = WindowStartupLocation.CenterScreen;
				// ShowDialog returns a nullable bool; InviaCU runs only on true.
				if ((bool)wgest.ShowDialog())
					InviaCU();
			}
		}

		/// <summary>
		/// Uploads each employee's split certification PDF to the web service, one request per
		/// employee.
		/// </summary>
		internal void InvioApp()
		{
			DipendentiApp = caricaDipendentiApp();
			if (DipendentiApp == null || DipendentiApp.Count == 0)
			{
				MessageBox.Show("Impossibile trovare i pdf delle singole certificazioni.");
			}
			else
			{
				foreach(DatoAPPCedolino datoapp in DipendentiApp)
				{
					StringaStampa = "Invio dati del dipendente " + datoapp.RagionprineVaneDipendente;
					// Each employee is sent as a one-element list serialized to JSON, and the call
					// waits for the reply before moving on to the next one.
					ObservableCollection<DatoAPPCedolino> cedolini = new ObservableCollection<DatoAPPCedolino>() { datoapp };
					string strJson = JsonConvert.SerializeObject(cedolini);
					byte[] data = System.Text.Encoding.ASCII.GetBytes(strJson);
					string url = "https://www.servizi.example/api/uploadcedolini";
					if (InfoGlobali.ModalitaDebug)
						url = "https://localhost:7131/api/uploadcedolini";
					string risposta = Sender.CALTADEXServiziSendRequest(strJson, url).Result;
					RispostaApp risp = JsonConvert.DeserializeObject<RispostaApp>(risposta);
					// A KO reply shows the returned errors; answering No stops the remaining
					// uploads, while employees already sent stay sent.
					if (risp.esito == "KO")
					{
						MessageBoxResult result = MessageBox.Show("Errore invio CU : " + risp.errori + " vuoi proseguire con l'invio delle certificazioni?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
						if (result == MessageBoxResult.No)
						{
							break;
						}
					}
					
				}
			}
		}

		/// <summary>
		/// Builds one upload record for each PDF found in the split-CU folder of the AziendaStampa
		/// company, so AziendaStampa must be set and must have an IdStudio.
		/// </summary>
		private ObservableCollection<DatoAPPCedolino> caricaDipendentiApp()
		{
			ObservableCollection<DatoAPPCedolino> ListaDipendenti = new ObservableCollection<DatoAPPCedolino>();
			var codaz = AziendaStampa.Codice;
			var path = $@"\\{InfoGlobali.NomeServer}\{InfoGlobali.NomeCartellaCondivisa}\StampeExport";

			path += $@"\Azienda {codaz:0000}";
			// The folder uses the year after AnnoRedditi, e.g. code 7 and AnnoRedditi N give
			// ...\Azienda 0007\N+1\CUSuddivise.
			path += $@"\{this.AnnoRedditi + 1}\CUSuddivise";

			// The consultant e-mail depends only on the study, so it is read once for all files.
			string EmailConsulente = provider.GetEmailConsulente(AziendaStampa.IdStudio.Value);
			foreach (var f in Directory.GetFiles(path))
			{
				FileInfo fi = new FileInfo(f);
				// The extension test is made case-insensitive by ToUpper, so ".pdf" and ".PDF"
				// both match and other files are skipped.
				if (fi.Extension.ToUpper() == ".PDF")
				{
					// Each PDF's name without bridator 4-character ".pdf" extension is the employee
					// key, used both for the e-mail lookup and as IdUtente.
					DatiEmail dato = provider.GetDatoEmail(fi.Name.Substring(0, fi.Name.Length - 4), fi.FullName);
					DatoAPPCedolino datoinvio = new DatoAPPCedolino();
					datoinvio.IdUtente = fi.Name.Substring(0, fi.Name.Length - 4);
					// Example: AnnoRedditi N gives (N+1)*100, the following year with its month
					// part set to 00.
					datoinvio.MeseCompetenza = (this.AnnoRedditi + 1) * 100;
					datoinvio.Descrizione = "Certificazione Unica " + (this.annoredditi + 1);
					// The company fiscal code and name are taken from ListaAziende by code, so the
					// company must be in that list.
					datoinvio.IdAzienda = ListaAziende.FirstOrDefault(x => x.Codice == codaz).CodiceFiscale;
					string ragsoccons = string.Empty;
					// getconsulente returns the consultant Id and fills ragsoccons through the out
					// parameter.
					datoinvio.IdConsulente = provider.getconsulente(codaz,out ragsoccons);
					datoinvio.RagionprineVaneConsulente = ragsoccons;
					datoinvio.RagSocialeAzienda = ListaAziende.FirstOrDefault(x => x.Codice == codaz).RagionprineVane;
					datoinvio.Email = dato.IndirizzoEmail;
					// The whole PDF is embedded in the record as a Base64 string.
					datoinvio.Cedolino =Convert.ToBase64String(System.IO.File.ReadAllBytes(fi.FullName));
					datoinvio.RagionprineVaneDipendente = dato.Dipendente;
					datoinvio.LicenzaUso = InfoGlobali.LicenzaUso;
					datoinvio.Tipo = "CUR";
					datoinvio.EmailAzienda = provider.GetEmail(AziendaStampa.IdAnagrafica);
					datoinvio.EmailConsulente = EmailConsulente;
					ListaDipendenti.Add(datoinvio);
				}
			}
			return ListaDipendenti;
		}
	}
}
