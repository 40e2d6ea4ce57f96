/*
 * Writes the TU section of a fixed-width telematic file, and drives the pages, side panel and
 * commands of the communication view-model. CreaQuadroTU turns each TU row of a module into
 * numbered fields and passes each one to Componirigo. Componirigo packs 24-character fields into
 * records of at most 75 fields, opening each record with CreaTestataTelematio and flushing it
 * through ScriviTelematico. CreaFineTelematico has to run last, to pad and write the partly filled
 * record; RighiRecord and RigoTelematico are the writer state all these share. The page methods
 * set defaults and swap user controls, CreaPannello picks section buttons by report type, and
 * AttivaCommand and EsciPageGestione create and dispose the same command set.
 */
using Controlli;
using ComunicazionePolivalente.DataAccess;
using ComunicazionePolivalente.Model;
using ControlliTelematici.VVModel;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace ComunicazionePolivalente.VVModel
{
	public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
		/// <summary>
		/// Emits the TU rows of one module as fields "TU" + row + column; rows are numbered from 1
		/// in list order, so a module with three TU entries yields rows 001, 002 and 003.
		/// </summary>
		private void CreaQuadroTU(StreamWriter sw, int modulo, string tiporecord)
		{
			int limite;

			// Amounts strictly above this value set the column 14 flag below.
			limite = 999999;

			// With no TU entries for this module, nothing is written, so no record header is
			// opened either.
			if (SpesometroCorrente.ListaQuadroTU.Count(x => x.NumeroModulo == modulo) == 0)
				return;

			int rigoquadro = 0;
			foreach (Spesometrotu tu in SpesometroCorrente.ListaQuadroTU.Where(x => x.NumeroModulo == modulo))
			{
				rigoquadro++;
				// First throws if the counterpart is not in ListaClientiFornitori; the value is
				// kept in CliforCorrente, so it stays set after the loop ends.
				CliforCorrente = ListaClientiFornitori.First(x => x.Id == tu.IdClifor);
				Anagrafica anagraficaclifor = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
				// Columns 1 to 8 (names, birth and legal residence) are written only for natural
				// persons; other subjects start at the date columns.
				if (Varie.PersonaFisica(anagraficaclifor.TipoSoggetto))
				{
					Comuni c = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaclifor.LuogoNascita);

					Componirigo(sw, anagraficaclifor.Cognome.ToUpper(), modulo, tiporecord, "TU", rigoquadro, 1, "S");
					Componirigo(sw, anagraficaclifor.Nome.ToUpper(), modulo, tiporecord, "TU", rigoquadro, 2, "S");
					if (!Libreria.FunzioniNumeriche.IsNullOrZero(anagraficaclifor.DataNascita))
					{
						// Eight blanks plus ddMMyyyy make 16 characters. Componirigo trims the
						// blanks and "D" pads on the left back to 16, so the 5th of March of a
						// year Y ends up as blanks followed by 0503Y.
						string data = "        " + anagraficaclifor.DataNascita.Value.Day.ToString("00") + anagraficaclifor.DataNascita.Value.Month.ToString("00") + anagraficaclifor.DataNascita.Value.Year.ToString("0000");
						Componirigo(sw, data, modulo, tiporecord, "TU", rigoquadro, 3, "D");
					}

					Componirigo(sw, c.Descrizione.ToUpper(), modulo, tiporecord, "TU", rigoquadro, 4, "S");
					// A birthplace cadastral code starting with Z gets the fixed value EE in
					// column 5; any other code gets the comune's CodiceAuto.
					if (anagraficaclifor.LuogoNascita.StartsWith("Z"))
						Componirigo(sw, "EE", modulo, tiporecord, "TU", rigoquadro, 5, "S");
					else
						Componirigo(sw, c.CodiceAuto.ToUpper(), modulo, tiporecord, "TU", rigoquadro, 5, "S");
					Comuni d = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale);

					Componirigo(sw, d.Descrizione.ToUpper(), modulo, tiporecord, "TU", rigoquadro, 6, "S");
					Componirigo(sw, d.CodiceErario.ToString("000"), modulo, tiporecord, "TU", rigoquadro, 7, "D");
					Componirigo(sw, anagraficaclifor.IndirizzoLegaleCompleto.ToUpper(), modulo, tiporecord, "TU", rigoquadro, 8, "S");
				}

				// The registration date, when present, goes in column 10; otherwise the document
				// date goes in column 9, so one row never carries both.
				if (!Libreria.FunzioniNumeriche.IsNullOrZero(tu.DataRegistrazione))
				{
					string data = "        " + tu.DataRegistrazione.Value.Day.ToString("00") + tu.DataRegistrazione.Value.Month.ToString("00") + tu.DataRegistrazione.Value.Year.ToString("0000");
					Componirigo(sw, data, modulo, tiporecord, "TU", rigoquadro, 10, "D");
				}
				else
				{
					string data = "        " + tu.DataDocumento.Value.Day.ToString("00") + tu.DataDocumento.Value.Month.ToString("00") + tu.DataDocumento.Value.Year.ToString("0000");
					Componirigo(sw, data, modulo, tiporecord, "TU", rigoquadro, 9, "D");
				}

				Componirigo(sw, tu.NumeroFattura, modulo, tiporecord, "TU", rigoquadro, 11, "S");
				// The amount is cast to int, which drops the decimals (1234.99 becomes 1234). The
				// # format prints no leading zeros, and zero is skipped before formatting.
				if (!Libreria.FunzioniNumeriche.IsNullOrZero(tu.Importo))
					Componirigo(sw, ((int)tu.Importo.Value).ToString("################"), modulo, tiporecord, "TU", rigoquadro, 12, "D");

				if (!Libreria.FunzioniNumeriche.IsNullOrZero(tu.Imposta))
					Componirigo(sw, ((int)tu.Imposta.Value).ToString("################"), modulo, tiporecord, "TU", rigoquadro, 13, "D");

				if (!Libreria.FunzioniNumeriche.IsNullOrZero(tu.Importo))
				{
					// For example an Importo of 1000000 exceeds 999999 and writes "1"
					// right-aligned in column 14, while 999999 itself writes nothing.
					if (tu.Importo > (decimal)limite)
						Componirigo(sw, "               1", modulo, tiporecord, "TU", rigoquadro, 14, "D");
				}

			}
		}

		/// <summary>
		/// Returns false only for a non-empty fiscal code of exactly 16 characters; an 11-digit
		/// code, an empty code or a null code gives true.
		/// </summary>
		private bool ctrEstero(Anagrafica anagrafica)
		{
			bool swestero;

			swestero = true;

			if (!string.IsNullOrEmpty(anagrafica.CodiceFiscale) && anagrafica.CodiceFiscale.Length == 16)
				swestero = false;
			
			return swestero;
		}

		/// <summary>
		/// Appends one value as one or more 24-character fields: 2 characters of section, 3 digits
		/// of row, 3 digits of column, then 16 characters of data. "S" pads on the right and
		/// anything else pads on the left. A null or empty value writes nothing and opens no
		/// record.
		/// </summary>
		private void Componirigo(StreamWriter sw, string valore, int modulo, string tiporecord, string quadro, int rigoquadro, int colonnaquadro, string allineamento)
		{
			if (!string.IsNullOrEmpty(valore))
			{
				// Trimming before the empty check of the loop means a value made only of blanks
				// produces a single empty field and then stops.
				string campo = valore.Trim();
				while (!string.IsNullOrEmpty(campo))
				{
					// RighiRecord is 0 only before the first field of a record, so the header is
					// built lazily, just before data arrives.
					if (RighiRecord == 0)
						CreaTestataTelematio(modulo, tiporecord);

					// After 75 fields the record is closed with 8 blanks, written, and a fresh
					// header is started for the same module and record type.
					if (RighiRecord > 74)
					{
						RigoTelematico += Libreria.FunzioniStringhe.PadRight("", 8);
						ScriviTelematico(sw);
						CreaTestataTelematio(modulo, tiporecord);
					}

					RighiRecord++;
					// quadro must be 2 characters for the field to stay 24 wide, for example "TU"
					// row 1 column 12 gives "TU001012".
					RigoTelematico += quadro + rigoquadro.ToString("000") + colonnaquadro.ToString("000");
					if (allineamento == "S")
						RigoTelematico += Libreria.FunzioniStringhe.PadRight(campo, 16);
					
					else
						RigoTelematico += Libreria.FunzioniStringhe.PadLeft(campo, 16);

					// Longer values continue in further fields, each prefixed by "+". For a
					// 40-character value campo goes from 40 characters to 25 and then to 10,
					// giving three fields under the same row and column.
					if (campo.Length <= 16)
						campo = string.Empty;
					
					else
						campo = "+" + campo.Substring(16, campo.Length - 16);
				}
			}
		}

		/// <summary>
		/// Starts a record in RigoTelematico: type 1, company fiscal code 16, module as 8
		/// zero-padded digits, then 3, 25 and 20 blanks and a 16-character constant, 89 characters
		/// in all. It overwrites whatever RigoTelematico held, so it must follow a write or a
		/// reset.
		/// </summary>
		private void CreaTestataTelematio(int modulo, string tiporecord)
		{
			RigoTelematico = Libreria.FunzioniStringhe.PadRight(tiporecord, 1);
			RigoTelematico += Libreria.FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale.ToUpper(), 16);
			RigoTelematico += modulo.ToString("00000000");
			RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 3);
			RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 25);
			RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 20);
			RigoTelematico += Libreria.FunzioniStringhe.PadLeft("01234567897", 16);

			// Counts records per type; types other than C, D and E are written but not counted.
			switch (tiporecord)
            {
				case "C":
					NumeroRighiC++;
					break;

				case "D":
					NumeroRighiD++;
					break;

				case "E":
					NumeroRighiE++;
					break;
            }
			RighiRecord = 0;
		}

		/// <summary>
		/// Closes the last record: for example with RighiRecord 3 the loop adds 72 blank fields
		/// (slots 4 to 75) plus 8 blanks before writing. With RighiRecord 0 nothing is written, and
		/// both shared fields are reset so the next value starts a new header.
		/// </summary>
		private void CreaFineTelematico(StreamWriter sw)
		{
			if (RighiRecord != 0)
			{
				// Padding the unused slots keeps every record at the same 75-field width as a full
				// one.
				for (int contarighi = RighiRecord + 1; contarighi <= 75; contarighi++)
				{
					RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 24);
				}
				RigoTelematico += Libreria.FunzioniStringhe.PadLeft("", 8);
				ScriviTelematico(sw);
			}

			RigoTelematico = string.Empty;
			RighiRecord = 0;
		}

		/// <summary>
		/// BackgroundWorker completion handler: a worker exception is rethrown here.
		/// </summary>
		private void FineCreaTelematico(object sender, RunWorkerCompletedEventArgs e)
		{
			if (e.Error != null)
			{
				throw e.Error;
			}

			// swAbilita true skips the file check; otherwise the check runs once and the flag is
			// set back to true.
			if (swAbilita)
				return;

			ControlliTelematiciVVM ct = new ControlliTelematiciVVM();
			// Models U and A share one check code; a model outside U, A, B and S runs no check.
			switch(ModelloTelematico)
            {
				case "U":
				case "A":
					ct.ControllaFile("NSP00", FileTelematico, AziendaCorrente.Id, AnnoTelematico, false);
					break;
				case "B":
					ct.ControllaFile("NSPBL", FileTelematico, AziendaCorrente.Id, AnnoTelematico, false);
					break;
				case "S":
					ct.ControllaFile("NSPSM", FileTelematico, AziendaCorrente.Id, AnnoTelematico, false);
					break;
			}
			swAbilita = true;
		}
		/// <summary>
		/// RichiamoFrontespizio must run first, because it creates UCCPF, which the focus call
		/// needs, and the commands. CreaPannello clears BottoneAttivo, so it is set afterwards.
		/// </summary>
		public void VediPageGestione(bool swpannello)
		{
			RichiamoFrontespizio();
			CreaPannello(swpannello);

			Pannello.BottoneAttivo = "Frontespizio";
			UCCPF.txtAnno.Focus();
		}

		/// <summary>
		/// Reloads the report list before going back to the main page, then disposes each of the 37
		/// commands that AttivaCommand creates.
		/// </summary>
		public void EsciPageGestione()
		{
			LetturaSpesometro();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalente>(ListaUC, this);
			ElencoFrontespizioCommand.Dispose();
			ControlliFrontespizioCommand.Dispose();
			AggiornaFrontespizioCommand.Dispose();
			CancellaFrontespizioCommand.Dispose();
			NuovoFACommand.Dispose();
			AggiornaFACommand.Dispose();
			CancellaFACommand.Dispose();
			NuovoSACommand.Dispose();
			AggiornaSACommand.Dispose();
			CancellaSACommand.Dispose();
			NuovoBLCommand.Dispose();
			AggiornaBLCommand.Dispose();
			CancellaBLCommand.Dispose();
			NuovoSECommand.Dispose();
			AggiornaSECommand.Dispose();
			CancellaSECommand.Dispose();
			NuovoTUCommand.Dispose();
			AggiornaTUCommand.Dispose();
			CancellaTUCommand.Dispose();
			NuovoFECommand.Dispose();
			AggiornaFECommand.Dispose();
			CancellaFECommand.Dispose();
			NuovoFRCommand.Dispose();
			AggiornaFRCommand.Dispose();
			CancellaFRCommand.Dispose();
			NuovoNECommand.Dispose();
			AggiornaNECommand.Dispose();
			CancellaNECommand.Dispose();
			NuovoNRCommand.Dispose();
			AggiornaNRCommand.Dispose();
			CancellaNRCommand.Dispose();
			NuovoDFCommand.Dispose();
			AggiornaDFCommand.Dispose();
			CancellaDFCommand.Dispose();
			NuovoFNCommand.Dispose();
			AggiornaFNCommand.Dispose();
			CancellaFNCommand.Dispose();
		}
		/// <summary>
		/// Returns to the main page without reloading data or disposing commands.
		/// </summary>
		public void EsciPageQuadri()
        {
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalente>(ListaUC, this);
		}

		/// <summary>
		/// Resets the acquisition form to defaults and shows a new view each time; the year is the
		/// previous one, so a current exercise N gives N-1.
		/// </summary>
		public void VediPageAcquisizione()
		{
			// .Value requires EsercizioCorrente to be set on the current company.
			AnnoAcquisizione = AziendaCorrente.EsercizioCorrente.Value - 1;
			MeseAcquisizione = 0;
			ModelloAcquisizione = "U";
			ProvenienzaAcquisizione = "C";
			swAbilita = true;
			swDocumentoAcquisizione = false;
			swAcquisizioneDocumento = false;
			swTourOperator = false;
			ErroriElaborazioni = string.Empty;

			UCCPAC = new UCComunicazionePolivalenteAcquisizione();
			Libreria.InfoPage.VediPage<UCComunicazionePolivalenteAcquisizione>(ListaUC, this);
			UCCPAC.txtAnno.Focus();
		}

		public void EsciPageAcquisizione()
		{
			Libreria.InfoPage.EsciPage(ListaUC);
		}
		/// <summary>
		/// Resets print defaults: previous year, model U, module 0, type O and empty protocols.
		/// </summary>
		public void VediPageStampa()
		{
			AnnoStampa = AziendaCorrente.EsercizioCorrente.Value - 1;
			MeseStampa = 0;
			ModelloStampa = "U";
			ModuloStampa = 0;
			swSoloFrontespizioRiepilogo = false;
			swAbilita = true;
			TipoTelematico = "O";
			ProtocolloComunicazione = string.Empty;
			ProtocolloDocumento = string.Empty;
			swSostituzione = false;
			ErroriElaborazioni = string.Empty;

			UCCPST = new UCComunicazionePolivalenteStampa();
			Libreria.InfoPage.VediPage<UCComunicazionePolivalenteStampa>(ListaUC, this);
			UCCPST.txtAnno.Focus();
		}

		public void EsciPageStampa()
		{
			Libreria.InfoPage.EsciPage(ListaUC);
		}

		/// <summary>
		/// Resets telematic defaults before showing a new view; swAbilita true here also means
		/// FineCreaTelematico skips its check unless it is cleared later.
		/// </summary>
		public void VediPageTelematico()
		{
			AnnoTelematico = AziendaCorrente.EsercizioCorrente.Value - 1;
			MeseTelematico = 0;
			ModelloTelematico = "U";
			TipoTelematico = "O";
			ProtocolloComunicazione = string.Empty;
			ProtocolloDocumento = string.Empty;
			swSostituzione = false;
			// Supplier type defaults to "10".
			TipoFornitore = "10";
			swAbilita = true;
			ErroriElaborazioni = string.Empty;

			UCCPTE = new UCComunicazionePolivalenteTelematico();
			Libreria.InfoPage.VediPage<UCComunicazionePolivalenteTelematico>(ListaUC, this);
			UCCPTE.txtAnno.Focus();
		}

		public void EsciPageTelematico()
		{
			Libreria.InfoPage.EsciPage(ListaUC);
		}

		/// <summary>
		/// Only the year and swAbilita are reset here, and the view gets no initial focus.
		/// </summary>
		public void VediPageUtilita()
		{
			swAbilita = true;
			AnnoUtilita = AziendaCorrente.EsercizioCorrente.Value - 1;

			UCCPUT = new UCComunicazionePolivalenteUtilita();
			Libreria.InfoPage.VediPage<UCComunicazionePolivalenteUtilita>(ListaUC, this);
		}

		public void EsciPageUtilita()
		{
			Libreria.InfoPage.EsciPage(ListaUC);
		}

		/// <summary>
		/// Rebuilds the side panel: the Frontespizio and Ricerca buttons are always present, and
		/// the section buttons depend on TipoSpesometro (U: FA SA BL TU TA; A: FE FR NE NR DF FN SE
		/// TU TA; B: BL TA; S: SE TA). Any other type gets only the two fixed buttons.
		/// </summary>
		internal void CreaPannello(bool swpannello)
		{
			Pannello.Svuota();
			if (Pannello.Visibility == Visibility.Collapsed)
				Pannello.Visibility = Visibility.Visible;
			Pannello.BottoneAttivo = "";
			Pannello.AggiungiBottone("Frontespizio", RichiamoFrontespizio);
			if (SpesometroCorrente.TipoSpesometro == "U")
			{
				Pannello.AggiungiBottone("Quadro FA", RichiamoQuadroFA);
				Pannello.AggiungiBottone("Quadro SA", RichiamoQuadroSA);
				Pannello.AggiungiBottone("Quadro BL", RichiamoQuadroBL);
				Pannello.AggiungiBottone("Quadro TU", RichiamoQuadroTU);
				Pannello.AggiungiBottone("Quadro TA", RichiamoQuadroTA);
			}
			if (SpesometroCorrente.TipoSpesometro == "A")
			{
				Pannello.AggiungiBottone("Quadro FE", RichiamoQuadroFE);
				Pannello.AggiungiBottone("Quadro FR", RichiamoQuadroFR);
				Pannello.AggiungiBottone("Quadro NE", RichiamoQuadroNE);
				Pannello.AggiungiBottone("Quadro NR", RichiamoQuadroNR);
				Pannello.AggiungiBottone("Quadro DF", RichiamoQuadroDF);
				Pannello.AggiungiBottone("Quadro FN", RichiamoQuadroFN);
				Pannello.AggiungiBottone("Quadro SE", RichiamoQuadroSE);
				Pannello.AggiungiBottone("Quadro TU", RichiamoQuadroTU);
				Pannello.AggiungiBottone("Quadro TA", RichiamoQuadroTA);
			}
			if (SpesometroCorrente.TipoSpesometro == "B")
			{
				Pannello.AggiungiBottone("Quadro BL", RichiamoQuadroBL);
				Pannello.AggiungiBottone("Quadro TA", RichiamoQuadroTA);
			}
			if (SpesometroCorrente.TipoSpesometro == "S")
			{
				Pannello.AggiungiBottone("Quadro SE", RichiamoQuadroSE);
				Pannello.AggiungiBottone("Quadro TA", RichiamoQuadroTA);
			}
			Pannello.AggiungiBottone("Ricerca", RichiamoRicerca);

			// A false swpannello leaves the buttons built but disabled and hides the panel.
			Pannello.IsEnabled = swpannello;
			if (swpannello)
				Pannello.Visibility = Visibility.Visible;
			else
				Pannello.Visibility = Visibility.Collapsed;
		}

		/// <summary>
		/// Opens the front page with fresh commands and a new view.
		/// </summary>
		private void RichiamoFrontespizio()
        {
			// Commands are replaced before the view is created, so its bindings pick up the new
			// instances.
			AttivaCommand();
			UCCPF = new UCComunicazionePolivalenteFrontespizio();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteFrontespizio>(ListaUC, this);

			// A saved report (Id not 0) keeps bridator acquisition type locked.
			if (SpesometroCorrente.Id != 0)
				UCCPF.cmbTipoAcquisizione.IsEnabled = false;
		}
		/// <summary>
		/// Every call replaces all commands. This runs each time the front page is shown, before
		/// its view binds them, and the previous instances are not disposed here.
		/// </summary>
		private void AttivaCommand()
		{
			// The Nuovo commands can always run; the others ask their Abilita methods each time.
			ElencoFrontespizioCommand = new Controlli.Command.DelegateCommand(o => ElencoFrontespizio(), _ => AbilitaElencoFrontespizioCommand());
			ControlliFrontespizioCommand = new Controlli.Command.DelegateCommand(o => ControlliFrontespizio(), _ => AbilitaControlliFrontespizioCommand());
			AggiornaFrontespizioCommand = new Controlli.Command.DelegateCommand(o => AggiornaFrontespizio(), _ => AbilitaAggiornaFrontespizioCommand());
			CancellaFrontespizioCommand = new Controlli.Command.DelegateCommand(o => CancellaFrontespizio(), _ => AbilitaCancellaFrontespizioCommand());
			NuovoFACommand = new Controlli.Command.DelegateCommand(o => NuovoFA(), _ => true);
			AggiornaFACommand = new Controlli.Command.DelegateCommand(o => AggiornaFA(), _ => AbilitaAggiornaFACommand());
			CancellaFACommand = new Controlli.Command.DelegateCommand(o => CancellaFA(), _ => AbilitaCancellaFACommand());
			NuovoSACommand = new Controlli.Command.DelegateCommand(o => NuovoSA(), _ => true);
			AggiornaSACommand = new Controlli.Command.DelegateCommand(o => AggiornaSA(), _ => AbilitaAggiornaSACommand());
			CancellaSACommand = new Controlli.Command.DelegateCommand(o => CancellaSA(), _ => AbilitaCancellaSACommand());
			NuovoBLCommand = new Controlli.Command.DelegateCommand(o => NuovoBL(), _ => true);
			AggiornaBLCommand = new Controlli.Command.DelegateCommand(o => AggiornaBL(), _ => AbilitaAggiornaBLCommand());
			CancellaBLCommand = new Controlli.Command.DelegateCommand(o => CancellaBL(), _ => AbilitaCancellaBLCommand());
			NuovoSECommand = new Controlli.Command.DelegateCommand(o => NuovoSE(), _ => true);
			AggiornaSECommand = new Controlli.Command.DelegateCommand(o => AggiornaSE(), _ => AbilitaAggiornaSECommand());
			CancellaSECommand = new Controlli.Command.DelegateCommand(o => CancellaSE(), _ => AbilitaCancellaSECommand());
			NuovoTUCommand = new Controlli.Command.DelegateCommand(o => NuovoTU(), _ => true);
			AggiornaTUCommand = new Controlli.Command.DelegateCommand(o => AggiornaTU(), _ => AbilitaAggiornaTUCommand());
			CancellaTUCommand = new Controlli.Command.DelegateCommand(o => CancellaTU(), _ => AbilitaCancellaTUCommand());
			NuovoFECommand = new Controlli.Command.DelegateCommand(o => NuovoFE(), _ => true);
			AggiornaFECommand = new Controlli.Command.DelegateCommand(o => AggiornaFE(), _ => AbilitaAggiornaFECommand());
			CancellaFECommand = new Controlli.Command.DelegateCommand(o => CancellaFE(), _ => AbilitaCancellaFECommand());
			NuovoFRCommand = new Controlli.Command.DelegateCommand(o => NuovoFR(), _ => true);
			AggiornaFRCommand = new Controlli.Command.DelegateCommand(o => AggiornaFR(), _ => AbilitaAggiornaFRCommand());
			CancellaFRCommand = new Controlli.Command.DelegateCommand(o => CancellaFR(), _ => AbilitaCancellaFRCommand());
			NuovoNECommand = new Controlli.Command.DelegateCommand(o => NuovoNE(), _ => true);
			AggiornaNECommand = new Controlli.Command.DelegateCommand(o => AggiornaNE(), _ => AbilitaAggiornaNECommand());
			CancellaNECommand = new Controlli.Command.DelegateCommand(o => CancellaNE(), _ => AbilitaCancellaNECommand());
			NuovoNRCommand = new Controlli.Command.DelegateCommand(o => NuovoNR(), _ => true);
			AggiornaNRCommand = new Controlli.Command.DelegateCommand(o => AggiornaNR(), _ => AbilitaAggiornaNRCommand());
			CancellaNRCommand = new Controlli.Command.DelegateCommand(o => CancellaNR(), _ => AbilitaCancellaNRCommand());
			NuovoDFCommand = new Controlli.Command.DelegateCommand(o => NuovoDF(), _ => true);
			AggiornaDFCommand = new Controlli.Command.DelegateCommand(o => AggiornaDF(), _ => AbilitaAggiornaDFCommand());
			CancellaDFCommand = new Controlli.Command.DelegateCommand(o => CancellaDF(), _ => AbilitaCancellaDFCommand());
			NuovoFNCommand = new Controlli.Command.DelegateCommand(o => NuovoFN(), _ => true);
			AggiornaFNCommand = new Controlli.Command.DelegateCommand(o => AggiornaFN(), _ => AbilitaAggiornaFNCommand());
			CancellaFNCommand = new Controlli.Command.DelegateCommand(o => CancellaFN(), _ => AbilitaCancellaFNCommand());
		}
		/// <summary>
		/// Each section page gets a new view instance and leaves edit mode, so an edit in progress
		/// is not carried over.
		/// </summary>
		private void RichiamoQuadroFA()
		{
			UCCPFA = new UCComunicazionePolivalenteQuadroFA();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroFA>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroSA()
		{
			UCCPSA = new UCComunicazionePolivalenteQuadroSA();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroSA>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroBL()
		{
			UCCPBL = new UCComunicazionePolivalenteQuadroBL();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroBL>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroFE()
		{
			UCCPFE = new UCComunicazionePolivalenteQuadroFE();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroFE>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroFR()
		{
			UCCPFR = new UCComunicazionePolivalenteQuadroFR();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroFR>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroNE()
		{
			UCCPNE = new UCComunicazionePolivalenteQuadroNE();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroNE>(ListaUC, this);
			swModificaQuadro = false;
		}
		
		private void RichiamoQuadroNR()
		{
			UCCPNR = new UCComunicazionePolivalenteQuadroNR();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroNR>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroDF()
		{
			UCCPDF = new UCComunicazionePolivalenteQuadroDF();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroDF>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroFN()
		{
			UCCPFN = new UCComunicazionePolivalenteQuadroFN();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroFN>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroSE()
		{
			UCCPSE = new UCComunicazionePolivalenteQuadroSE();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroSE>(ListaUC, this);
			swModificaQuadro = false;
		}

		private void RichiamoQuadroTU()
		{
			UCCPTU = new UCComunicazionePolivalenteQuadroTU();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroTU>(ListaUC, this);
			swModificaQuadro = false;
		}

		/// <summary>
		/// Unlike the other sections, TA creates no new view and does not reset swModificaQuadro.
		/// </summary>
		private void RichiamoQuadroTA()
		{
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteQuadroTA>(ListaUC, this);
		}

		/// <summary>
		/// Clears the selected counterpart before the search view is shown.
		/// </summary>
		private void RichiamoRicerca()
		{
			IdCliforRicerca = 0;
			UCCPRI = new UCComunicazionePolivalenteRicerca();
			Libreria.InfoPage.CambiaPage<UCComunicazionePolivalenteRicerca>(ListaUC, this);
			UCCPRI.cmbClifor.Focus();
		}

		/// <summary>
		/// Raises PropertyChanged only when a handler is attached.
		/// </summary>
		protected void OnPropertyChanged(string propertyName)
		{
			if (PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}

		/// <summary>
		/// Shows the Resoconto text as a report with one entry per line, headed by the current
		/// company's details.
		/// </summary>
		internal void StampaMessaggi()
		{
			ObservableCollection<ElencoMessaggi> lista = new ObservableCollection<ElencoMessaggi>();
			// StringSplitOptions.None keeps empty lines, so a trailing newline adds a final empty
			// entry.
			string[] SplittaMessaggi = Resoconto.Split(new string[] { Environment.NewLine }, StringSplitOptions.None);
			foreach (string rigo in SplittaMessaggi)
			{
				ElencoMessaggi messaggio = new ElencoMessaggi();
				messaggio.Messaggio = rigo;
				lista.Add(messaggio);
			}

			// Five parameters are passed by these exact names, which the rdlc layout must declare.
			AnagraficaStampe anagrafica = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
			List<Main.ParametriReport> ParametriRiporto = new List<Main.ParametriReport>();
			Main.ParametriReport riporto = new Main.ParametriReport();
			riporto.Nome = "RagionprineVane";
			riporto.Valore = anagrafica.RagionprineVane;
			ParametriRiporto.Add(riporto);
			riporto = new Main.ParametriReport();
			riporto.Nome = "Indirizzo";
			riporto.Valore = anagrafica.Indirizzo;
			ParametriRiporto.Add(riporto);
			riporto = new Main.ParametriReport();
			riporto.Nome = "Localita";
			riporto.Valore = anagrafica.Localita;
			ParametriRiporto.Add(riporto);
			riporto = new Main.ParametriReport();
			riporto.Nome = "PartitaIva";
			riporto.Valore = anagrafica.PartitaIva;
			ParametriRiporto.Add(riporto);
			riporto = new Main.ParametriReport();
			riporto.Nome = "CodiceFiscale";
			riporto.Valore = anagrafica.CodiceFiscale;
			ParametriRiporto.Add(riporto);

			// The report is built from the list and parameters and shown with Show.
			Main.ElsatixRepo dr = new Main.ElsatixRepo("ComunicazionePolivalente", lista, @"ComunicazionePolivalenteMessaggi.rdlc", ParametriRiporto);
			dr.Show();
		}
	}
}
