/*
 * Methods of the customer view-model that build per-licence PDF attachments on the shared server
 * folder and can email them. StampaContrattoRT pulls connection records from the activation web
 * service, keeps those of type "RT", counts the distinct ones per licence, and lets the user pick
 * licences in a dialog before filling the ALLEGATORT template. StampaLetteraAssistenzaEstesa works
 * the same way on ListaAssistenzaEstesa, which CtrAssistenzaEstesa fills and shows for selection,
 * so that call comes first. The remaining methods are short helpers: expiry-date update, pushing
 * internal descriptions to the web service, XSD export and code generation.
 */
using System.Collections.ObjectModel;
using GestioneAnagrafica.DataAccess;
using System;
using GestioneAnagrafica.Model;
using Libreria;
using System.Data;
using Attivazioni;
using Libreria.Comunicazioni;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using Libreria.GestioneTabelle;
using System.IO;
using System.Windows;
using System.Collections.Generic;
using System.Linq;
using WPFControlli;
using System.ComponentModel;
using StampaClientiRTGSA;
using LibreriaPDF;
using System.Text;
using System.Xml.Serialization;
using FatturazioneElettronica.Model;
using LibreriaSalvataggio;
using System.Xml.Linq;
using System.Threading;
using FatturazioneElettronica.DataAccess;
using LibreriaWS.WSFatturazioneElettronica;
using LibreriaBindingAttributes;
using System.Runtime.CompilerServices;

namespace ClientiInterno.VVModel
{
    public partial class ClientiInternoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Fills ListaClientiRT with licences that have at least one accepted RT connection, then
        /// writes one PDF per selected licence and, when swEmailRT is set, mails it and records a
        /// memorandum.
        /// </summary>
        internal void StampaContrattoRT()
		{
			var tools = EndPoints.CreaIstanzaWSAttivazioni();
			// The full connection list is fetched once and filtered to Tipo "RT"; both passes
			// below reuse it.
			ObservableCollection<DatiCollegamento> listacollegamenti = new ObservableCollection<DatiCollegamento>(tools.GetListaCollegamenti().Where(x => x.Tipo == "RT"));

			#region ListaCollegamenti
			ListaCollegamentiStampa = provider.GetClientiCollegamenti(this);
			ListaClientiRT = new ObservableCollection<Collegamenti>();
			foreach (var item in ListaCollegamentiStampa)
			{
				ObservableCollection<Collegamenti> listacolleg = new ObservableCollection<Collegamenti>();
				DatiCollegamento[] colleg = listacollegamenti.Where(x => x.LicenzaUso == item.LicenzaUso).ToArray();
				// Acceptance rule: a record whose first pipe field is "DNRRT" is dropped; any
				// other is dropped if a record already accepted for this licence has Valori
				// containing its fifth field. For example, "A|b|c|d|X1" is kept, then "A|e|f|g|X1"
				// is dropped because X1 is already present. Valori must therefore have at least
				// five fields.
				foreach (var c in colleg)
				{
					bool swAccept = true;
					string[] dati = c.Valori.Split('|');
					if (dati[0] == "DNRRT")
						swAccept = false;
					if (dati[0] != "DNRRT")
					{
						if (listacolleg.FirstOrDefault(x => x.LicenzaUso == item.LicenzaUso && x.Valori.Contains(dati[4])) != null)
							swAccept = false;
					}
					if (swAccept)
					{
						Collegamenti nw = new Collegamenti();
						nw.LicenzaUso = item.LicenzaUso;
						nw.Cliente = item.Cliente;
						nw.Tipo = c.Tipo;
						nw.Valori = c.Valori;
						listacolleg.Add(nw);
					}
				}
				if (listacolleg.Count() > 0)
				{
					// NrRT holds the accepted count, so a licence whose records are all rejected
					// never reaches the selection dialog.
					item.NrRT = listacolleg.Count();
					ListaClientiRT.Add(item);
				}
			}

			WPFClientiRT win = new WPFClientiRT(this);
			win.ShowDialog();
			// Only an explicit false result cancels; a null DialogResult falls through to the
			// selection check.
			if (win.DialogResult.HasValue && !win.DialogResult.Value)
				return;

			if (ListaClientiRT.Where(x => x.swSelezione == true).Count() == 0)
				return;

			#region ciclo_licenza
			foreach (var item in ListaClientiRT.Where(x => x.swSelezione == true))
			{
				// The acceptance pass is repeated here for the selected licences so that
				// listacolleg holds the records that set the price lines below.
				ObservableCollection<Collegamenti> listacolleg = new ObservableCollection<Collegamenti>();
				DatiCollegamento[] colleg = listacollegamenti.Where(x => x.LicenzaUso == item.LicenzaUso).ToArray();
				foreach (var c in colleg)
				{
					bool swAccept = true;
					string[] dati = c.Valori.Split('|');
					if (dati[0] == "DNRRT")
						swAccept = false;
					if (dati[0] != "DNRRT")
					{
						if (listacolleg.FirstOrDefault(x => x.LicenzaUso == item.LicenzaUso && x.Valori.Contains(dati[4])) != null)
							swAccept = false;
					}
					if(swAccept)
					{
						Collegamenti nw = new Collegamenti();
						nw.LicenzaUso = item.LicenzaUso;
						nw.Cliente = item.Cliente;
						nw.Tipo = c.Tipo;
						nw.Valori = c.Valori;
						listacolleg.Add(nw);
					}
				}

				if (listacolleg.Count() == 0)
					continue;

				int licenza = Convert.ToInt32(item.LicenzaUso);
				// Licences with no matching customer in listaClientiCompleta are skipped without a
				// message.
				Model.ClientiInterno ci = listaClientiCompleta.FirstOrDefault(x => x.LicenzaUso == licenza);
				if (ci != null)
				{
					Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(ci.Anagrafica.Id);
					string fld = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\AllegatiRT";
					string file = Libreria.Varie.SalvaFile(fld, "RT-" + item.LicenzaUso + "-" + anagrafica.RagionprineVane, "PDF");
					// A null path from SalvaFile ends the whole run, so remaining licences and the
					// final "Fine" message are skipped.
					if (file == null)
						return;

					// An existing file is deleted first; if it is locked, the IOException stops
					// the whole run after warning the user.
					if (File.Exists(file))
					{
						try
						{
							File.Delete(file);
						}
						catch (IOException)
						{
							MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
							return;
						}
					}
					MergePdf pdfok = new MergePdf(file);

					// The template is filled field by field. Fields before CambiaCarattere and the
					// ones after it are in separate groups, so moving a call across that line may
					// change the font it is drawn with.
					ClonePdf cp = new ClonePdf("ALLEGATORT");
					cp.AggiuntiTesto(52, 8, item.LicenzaUso, 0, 2, false);  
					cp.AggiuntiTesto(67, 10, ci.CodiceClifor.ToString(),0,4, false);
					cp.AggiuntiTesto(32, 11, anagrafica.RagionprineVane, 0, -3, false);
					cp.AggiuntiTesto(32, 13, anagrafica.IndirizzoLegaleCompleto, 0, 0, false);
					cp.AggiuntiTesto(32, 16, anagrafica.CapLegale, 0, 3, false);
					cp.AggiuntiTesto(39, 16, anagrafica.LocalitaLegale, 0, 3, false);
					// The province field is written only when the legal comune code is found in
					// ListaComuni; otherwise it is left blank.
					Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica.ComuneLegale);
					if (comune != null) cp.AggiuntiTesto(68, 16, comune.CodiceAuto, 0, 3, false);
					cp.AggiuntiTesto(32, 18, anagrafica.PartitaIva, 0, 5, false);
					cp.AggiuntiTesto(43, 18, anagrafica.CodiceFiscale, 0, 5, false);
					cp.AggiuntiTesto(32, 20, FunzioniStringhe.PadLeft(anagrafica.NumeroTelefono1,12), 0, 5, false);
					cp.CambiaCarattere("Courier", 8);
					string emaili = string.Empty;
					// Only the first of several semicolon-separated addresses is printed and later
					// used as the recipient.
					if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
					{
						string[] emails = anagrafica.IndirizzoEmail.Split(";");
						cp.AggiuntiTesto(51, 20, emails[0], 0, 5, false);
						emaili = emails[0];
					}
					cp.AggiuntiTesto(14, 30, "Collegamento registratore telematico", 0, 5, false);
					cp.AggiuntiTesto(41, 30, "01/01/2022", 2, 6, false);
					cp.AggiuntiTesto(52, 30, "1", 2, 6, false);
					cp.AggiuntiTesto(59, 30, "120.00", 0, 5, false);
					cp.AggiuntiTesto(67, 30, "120.00", 0, 5, false);
					// The first connection is priced 120 and each further one 60. With three
					// accepted records the second line shows quantity 2 and amount 120.00, and
					// totale is 240.00.
					decimal totale = 120;
					if(listacolleg.Count() > 1)
					{
						cp.AggiuntiTesto(14, 32, "Collegamento registratore telematico", 0, 6, false);
						cp.AggiuntiTesto(41, 32, "01/01/2022", 2, 6, false);
						cp.AggiuntiTesto(52, 32, (listacolleg.Count() - 1).ToString(), 2, 6, false);
						cp.AggiuntiTesto(59, 32, " 60.00", 0, 6, false);
						cp.AggiuntiTesto(67, 32, (60 * (listacolleg.Count() - 1)).ToString("###.00"), 0, 6, false);
						totale += (60 * (listacolleg.Count() - 1));
					}
					cp.AggiuntiTesto(67, 45, totale.ToString("####0.00"), 0, 5, false);
					if (!string.IsNullOrEmpty(item.CondizionePagamento))
					{
						// First throws if the payment or billing code is not in its list, which
						// aborts the remaining licences.
						TipiPagamenti tipopagamento = ListaTipiPagamento.First(x => x.Codice == item.CondizionePagamento);
						cp.AggiuntiTesto(24, 51, tipopagamento.Descrizione, 0, 6, false);
					}
					if (!string.IsNullOrEmpty(item.TipoFatturazione))
					{
						Tabelle tipofatturazione = ListaTipiFatturazione.First(x => x.Codice == item.TipoFatturazione);
						cp.AggiuntiTesto(56, 51, tipofatturazione.Descrizione, 0, 6, false);
					}
					cp.AggiuntiTesto(22, 57, "3 1  1 2   2 0 2 2", 0, 4, false);
					cp.AggiuntiTesto(22, 59, "0 1  0 1   2 0 2 2", 0, 11, false);
					cp.AggiuntiTesto(12, 62, DateTime.Now.ToShortDateString(), 0, 6, false);
					// The filled template stream is added to the MergePdf bound to the target
					// path, and MergeDocs writes the file that is attached below.
					pdfok.AggiungiPdf(cp.StreamPdf());
					pdfok.MergeDocs();
					if (swEmailRT)
					{
						Memorandum memorandum = new Memorandum();
						// First throws if no account matches IdAccountFiltro, and IdTecnico.Value
						// throws if it is null.
						memorandum.IdTecnico = ListaAccount.First(x => x.Id == IdAccountFiltro).IdTecnico;
						memorandum.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = emaili});
						memorandum.Oggetto = "Registratori telematici";
						string message = null;
						// The email body comes from the out parameter of CaricaEmail for the
						// "Registratore telematico" template.
						XDocument Imgbase64 = provider.CaricaEmail(out message, "Registratore telematico");
						memorandum.Corpo = message;
						memorandum.Allegati = file;
						memorandum.Tipo = "E";
						memorandum.DataOraRegistrazione = DateTime.Now;
						Libreria.EmailMailKit.DatiEmail dati = new Libreria.EmailMailKit.DatiEmail();
						dati.listadestinatari = new string[1];
						dati.listadestinatari[0] = emaili;
						dati.IdTecnico = memorandum.IdTecnico.Value;
						dati.oggetto =  memorandum.Oggetto;
						dati.corpomessaggio = memorandum.Corpo;
						dati.swHtml = true;
						dati.fileattach = memorandum.Allegati;
						string ritorno = Libreria.EmailMailKit.EmailSent(dati);
						// The memorandum is stored only when the mail helper returns exactly
						// "Email inviata"; any other return is shown as an error and the loop
						// continues.
						if (ritorno == "Email inviata")
							Comunicazioni.AggiornaMemorandum(memorandum);
						else
							MessageBox.Show("Errore invio email : " + ritorno, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
						// Each send is followed by a one-second pause before the next licence.
						Thread.Sleep(1000);
					}
				}
			}
			#endregion ciclo_licenza

			#endregion ListaCollegamenti
			MessageBox.Show("Fine ");
		}

		/// <summary>
		/// Loads the extended-assistance customers into ListaAssistenzaEstesa and opens the window
		/// that displays them, which StampaLetteraAssistenzaEstesa then reads for swSelezione.
		/// </summary>
		internal void CtrAssistenzaEstesa(bool swctr)
		{
			var tools = EndPoints.CreaIstanzaWSInterventi();

			ListaAssistenzaEstesa = provider.GetClientiAssistenzaEstesa(this);
			WPFClientiAssistenzaEstesa win = new WPFClientiAssistenzaEstesa(this);
			win.ShowDialog();
		}
		internal void StampaLetteraAssistenzaEstesa()
		{
			// The output folder is created if missing, and each file is written there directly
			// without a save dialog.
			string fld = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\AllegatiAssistenzaEstesa";
			if (!System.IO.Directory.Exists(fld))
				System.IO.Directory.CreateDirectory(fld);
			AnagraficaStampe anagr = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			string message = string.Empty;
			// Company placeholders are replaced once before the loop, so every selected customer
			// receives the same body text.
			XDocument Imgbase64 = provider.CaricaEmail(out message, "Assistenza estesa");
			message = message.Replace("[#RagionprineVaneAzienda#]", AziendaCorrente.RagionprineVane.Trim());
			message = message.Replace("[#IndirizzoAzienda#]", anagr.Indirizzo.Trim());
			message = message.Replace("[#LocalitaAzienda#]", anagr.Localita.Trim());
			message = message.Replace("[#TelefonoAzienda#]", anagrafica.NumeroTelefono1.ToString());
			message = message.Replace("[#EmailAccount#]", ListaAccount.First(x=>x.Id == IdAccountFiltro).IndirizzoEmail.Trim());

			string imm = provider.GetLogoAzienda(AziendaCorrente.Id);
			// The logo is inlined as base64 only if a logo name exists and the file is found on
			// the share; otherwise [#Immagine#] stays in the text.
			if (!string.IsNullOrEmpty(imm))
			{
				imm = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\" + imm;
				if (File.Exists(imm))
				{
					byte[] bytes = File.ReadAllBytes(imm);
					string base64String = Convert.ToBase64String(bytes);
					message = message.Replace("[#Immagine#]", base64String.Trim());
				}
			}

			// The selection is copied to a list before the loop that deletes, writes and mails
			// files.
			List<Stampa> listaselezionate = ListaAssistenzaEstesa.Where(x => x.swSelezione == true).ToList();
			foreach (var item in listaselezionate)
			{
				int licenza = Convert.ToInt32(item.LicenzaUso);
				Model.ClientiInterno ci = listaClientiCompleta.FirstOrDefault(x => x.LicenzaUso == licenza);
				if (ci != null)
				{
					Anagrafica anagrafica1 = GestioneAnagraficaProvider.GetAnagrafica(ci.Anagrafica.Id);
					// The file name is built from licence and company name; an existing file of
					// that name is replaced.
					string file = fld + @"\AE-" + item.LicenzaUso.ToString() + "-" + anagrafica1.RagionprineVane + ".PDF";
					if (File.Exists(file))
					{
						try
						{
							File.Delete(file);
						}
						catch (IOException)
						{
							MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", InfoGlobali.TitoloMessaggio);
							return;
						}
					}
					MergePdf pdfok = new MergePdf(file);

					// Same filling pattern as the RT attachment, on the ALLEGATOAE template with
					// its own numeric arguments, plus the customer's site login and password.
					ClonePdf cp = new ClonePdf("ALLEGATOAE");
					cp.AggiuntiTesto(67, 8, item.LicenzaUso.ToString(), 0, 2, false);
					cp.AggiuntiTesto(67, 10, ci.CodiceClifor.ToString(),0,6, false);
					cp.AggiuntiTesto(32, 11, anagrafica1.RagionprineVane, 0, 0, false);
					cp.AggiuntiTesto(32, 13, anagrafica1.IndirizzoLegaleCompleto, 0, 2, false);
					cp.AggiuntiTesto(32, 16, anagrafica1.CapLegale, 0, 6, false);
					cp.AggiuntiTesto(39, 16, anagrafica1.LocalitaLegale, 0, 6, false);
					Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafica1.ComuneLegale);
					if (comune != null) cp.AggiuntiTesto(68, 16, comune.CodiceAuto, 0, 6, false);
					cp.AggiuntiTesto(32, 17, anagrafica1.PartitaIva, 0, -2, false);
					cp.AggiuntiTesto(43, 17, anagrafica1.CodiceFiscale, 0, -2, false);
					cp.AggiuntiTesto(32, 20, FunzioniStringhe.PadLeft(anagrafica1.NumeroTelefono1,12), 0, 7, false);                    
					string emaili = string.Empty;
					if(!string.IsNullOrEmpty(anagrafica1.IndirizzoEmail))
					{
						string[] emails = anagrafica1.IndirizzoEmail.Split(";");
						cp.AggiuntiTesto(51, 20, emails[0], 0, 7, false);
						emaili = emails[0];
					}
					cp.AggiuntiTesto(20, 32, ci.LoginSito, 0, 3, false);
					cp.AggiuntiTesto(20, 34, ci.PasswordSito, 0, 5, false);
					cp.AggiuntiTesto(18, 62, DateTime.Now.ToShortDateString(), 0, 0, false);
					pdfok.AggiungiPdf(cp.StreamPdf());
					pdfok.MergeDocs();

					// Customers with an email address get the letter mailed; those without have
					// the PDF opened locally instead.
					if (!string.IsNullOrEmpty(emaili))
					{
						Memorandum memorandum = new Memorandum();
						memorandum.IdTecnico = ListaAccount.First(x=>x.Id == IdAccountFiltro).IdTecnico;
						memorandum.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = emaili});
						memorandum.Oggetto = "IMPORTANTE RECALL!! - assistenza estesa e comunicazione password di accesso area clienti";
						memorandum.Corpo = message;
						memorandum.Allegati = file;
						memorandum.Tipo = "E";
						memorandum.DataOraRegistrazione = DateTime.Now;
						Libreria.EmailMailKit.DatiEmail dati = new Libreria.EmailMailKit.DatiEmail();
						dati.listadestinatari = new string[1];
						dati.listadestinatari[0] = emaili;
						dati.IdTecnico = memorandum.IdTecnico.Value;
						dati.oggetto =  memorandum.Oggetto;
						dati.corpomessaggio = memorandum.Corpo;
						dati.swHtml = true;
						dati.fileattach = memorandum.Allegati;
						string ritorno = Libreria.EmailMailKit.EmailSent(dati);
						// As in the RT flow, only an "Email inviata" return stores the memorandum,
						// and a one-second pause follows each send.
						if (ritorno == "Email inviata")
							Comunicazioni.AggiornaMemorandum(memorandum);
						else
							MessageBox.Show("Errore invio email : " + ritorno, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
						Thread.Sleep(1000);
					}
					else
					{
						Libreria.Varie.ProcessStart(file);
					}
				}
			}
			MessageBox.Show("Fine ");
        }
        /// <summary>
        /// Delegates the expiry-date update entirely to the provider and then reports completion.
        /// </summary>
        internal void AggiornaDataScadenza()
        {
            provider.AggiornaDataScadenza();
            MessageBox.Show("Fine");
        }
        /// <summary>
        /// For each customer with a non-null, non-zero licence and a non-empty RicercaInterna that
        /// differs from RagionprineVane, the internal description is sent to the activation web
        /// service; other customers are skipped.
        /// </summary>
        internal void DescrizioneInterna()
        {
            var tools = EndPoints.CreaIstanzaWSAttivazioni();
            foreach (var clienti in ListaClientiInterno)
            {
                if (!clienti.LicenzaUso.IsNullOrZero() && !string.IsNullOrEmpty(clienti.Anagrafica.RicercaInterna) && clienti.Anagrafica.RagionprineVane != clienti.Anagrafica.RicercaInterna)
                    tools.DescrizioneInterna(clienti.LicenzaUso.Value, clienti.Anagrafica.RicercaInterna);
            }
        }
        /// <summary>
        /// Generates an XML schema for Collegamenti through XmlSerializer reflection and writes it
        /// as UTF-8 to Collegamenti.xsd in the current working directory.
        /// </summary>
        internal void xsd()
        {
            Type[] tipi = { typeof(Collegamenti) };

            XmlReflectionImporter importer = new XmlReflectionImporter();
            XmlSchemas schemes = new XmlSchemas();
            XmlSchemaExporter exporter = new XmlSchemaExporter(schemes);

            foreach (Type type in tipi)
            {
                XmlTypeMapping mapping = importer.ImportTypeMapping(type);
                exporter.ExportTypeMapping(mapping);
            }

            // The file is overwritten; every exported schema gets Id "Collegamenti" and is written
            // in sequence to the same stream.
            using (StreamWriter sw = new StreamWriter("Collegamenti.xsd",false,Encoding.UTF8))
            {
                for (int i = 0; i < schemes.Count; i++)
                {
                    var x = schemes[i];
                    x.Id = "Collegamenti";
                    x.Write(sw);
                }
            }
        }
        /// <summary>
        /// Assigns a new code from the provider to ItemCorrente, which must not be null.
        /// </summary>
        internal void CreaCodiceCP()
        {
            ItemCorrente.CodiceCP = provider.CreaCodiceCP();
        }
        /// <summary>
        /// Returns whether x.Esercizio equals EsercizioFE.
        /// </summary>
        bool dt(LibreriaWS.WSAttivazioni.FEAnno x)
        {
            return x.Esercizio == EsercizioFE;
        }
        /// <summary>
        /// Returns whether x.Esercizio equals EsercizioFE, the same test as dt.
        /// </summary>
        bool du(LibreriaWS.WSAttivazioni.FEAnno x)
        {
            return x.Esercizio == EsercizioFE;
        }
    }
}
