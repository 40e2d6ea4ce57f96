/*
 * Holds the bindable state of the electronic-invoice view model and a group of static helpers that
 * call an intermediary HTTP service. The state is made up of filters, flags, lookup lists and the
 * current document being built or imported. Most setters store the value and raise
 * OnPropertyChanged so WPF bindings refresh. CalcoloTokenEI sends credentials through
 * EseguiComandoEI and reads a token from the JSON reply. The download helpers post a form and save
 * the returned archive into a temporary folder. Every helper clears the shared static
 * RispostaErroreEI at the start and sets it on failure, so a caller must check it right after each
 * call, before any other helper overwrites it.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using static Libreria.PartiteAperte;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaWS.WSAttivazioni;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel.Design;
using System.IO;
using System.Linq.Expressions;
using System.Net;
using System.Net.Http;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Markup;
using System.Windows.Media.Media3D;
using System.Xml.Serialization;
using System.IO.Compression;
using System.Windows.Controls;
using FatturazioneElettronica.Model;
using Newtonsoft.Json;
using System.Xml.Schema;
using Varie = Libreria.Varie;
using Settoriattivita = FatturazioneElettronica.Model.Settoriattivita;
using Deposito = FatturazioneElettronica.Model.Deposito;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
	{
		/// <summary>
		/// Builds a year-month-day string with zero padding to four, two and two digits, so year
		/// 987 becomes "0987" and month 3 becomes "03". This keeps the output fixed-width and
		/// sortable as text, whatever the current culture's date format is.
		/// </summary>
		private static string Invertidata(DateTime dallaData)
		{
			return dallaData.Year.ToString("0000") + "-" +
				dallaData.Month.ToString("00") + "-" +
				dallaData.Day.ToString("00");
		}
        #region Fattura Elettronica
        /// <summary>
        /// A plain auto-property with no change notification, so the view only sees the value it
        /// holds when the binding is first read.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        public string LicenzaUsoFE { get; set; }
        /// <summary>
        /// Like most properties below, the setter raises OnPropertyChanged on every assignment,
        /// even when the new value equals the old one, so bound controls refresh each time.
        /// </summary>
        public Aziende AziendaCorrente
		{
			get => aziendacorrente;
			set
			{
				aziendacorrente = value;
				OnPropertyChanged(nameof(AziendaCorrente));
			}
		}
		public string TipoFatture
		{
			get => tipofatture;
			set
			{
				tipofatture = value;
				OnPropertyChanged(nameof(TipoFatture));
			}
		}
		public string TipoDocumentiFe
		{
			get => tipodocumentife;
			set
			{
				tipodocumentife = value;
				OnPropertyChanged(nameof(TipoDocumentiFe));
			}
		}

		/// <summary>
		/// The flag and its paired Visibility property have separate setters, and setting one never
		/// updates the other. Code that enables the date filter must set both.
		/// </summary>
		public bool swAttivaFA
		{
			get => swattivafa;
			set
			{
				swattivafa = value;
				OnPropertyChanged(nameof(swAttivaFA));
			}
		}

		public Visibility VisibileFA
		{
			get => visibilefa;
			set
			{
				visibilefa = value;
				OnPropertyChanged(nameof(VisibileFA));
			}
		}

		/// <summary>
		/// The number-range switch pairs with VisibileNumero in the same way as the date switch
		/// pairs with VisibileFA.
		/// </summary>
		public bool swAttivaNumero
		{
			get => swattivanumero;
			set
			{
				swattivanumero = value;
				OnPropertyChanged(nameof(swAttivaNumero));
			}
		}

        public Visibility VisibileNumero
		{
			get => visibilenumero;
			set
			{
				visibilenumero = value;
				OnPropertyChanged(nameof(VisibileNumero));
			}
		}

		public bool swInvioTest
		{
			get => swinviotest;
			set
			{
				swinviotest = value;
				OnPropertyChanged(nameof(swInvioTest));
			}
		}
		public string Provenienza
        {
			get => provenienza;
			set
            {
				provenienza = value;
				OnPropertyChanged(nameof(Provenienza));
            }
        }

		public bool swImportate 
		{
			get => swimportate;
			set
            {
				swimportate = value;
				OnPropertyChanged(nameof(swImportate));
            }
		}

		public bool swInvioTardivo
		{
			get => swinviotardivo;
			set
			{
				swinviotardivo = value;
				OnPropertyChanged(nameof(swInvioTardivo));
			}
		}


		public string InvioIntermediario
		{
			get => inviointermediario;
			set
			{
				inviointermediario = value;
				OnPropertyChanged(nameof(InvioIntermediario));
			}
		}

		public string DocumentoStampato
		{
			get => documentostampato;
			set
			{
				documentostampato = value;
				OnPropertyChanged(nameof(DocumentoStampato));
			}
		}

		public string TipoDataDocumento
		{
			get => tipodatadocumento;
			set
			{
				tipodatadocumento = value;
				OnPropertyChanged(nameof(TipoDataDocumento));
			}
		}

		/// <summary>
		/// The range bounds have no checks in their setters, so nothing here stops DallaData from
		/// being later than AllaData.
		/// </summary>
		public DateTime DallaData
		{
			get => dalladata;
			set
			{
				dalladata = value;
				OnPropertyChanged(nameof(DallaData));
			}
		}

		public DateTime AllaData
		{
			get => alladata;
			set
			{
				alladata = value;
				OnPropertyChanged(nameof(AllaData));
			}
		}

		/// <summary>
		/// Like the dates, DalNumero and AlNumero are not checked against each other, and either
		/// one may be zero or negative.
		/// </summary>
		public int DalNumero
		{
			get => dalnumero;
			set
			{
				dalnumero = value;
				OnPropertyChanged(nameof(DalNumero));
			}
		}

		public int AlNumero
		{
			get => alnumero;
			set
			{
				alnumero = value;
				OnPropertyChanged(nameof(AlNumero));
			}
		}

		public string EsitoInvio
		{
			get => esitoinvio;
			set
			{
				esitoinvio = value;
				OnPropertyChanged(nameof(EsitoInvio));
			}
		}

		public string EsitoConsegna
		{
			get => esitoconsegna;
			set
			{
				esitoconsegna = value;
				OnPropertyChanged(nameof(EsitoConsegna));
			}
		}

		public string CodiceSDI
		{
			get => codicesdi;
			set
			{
				codicesdi = value;
				OnPropertyChanged(nameof(CodiceSDI));
			}
		}

		public string TipoFe
		{
			get => tipofe;
			set
			{
				tipofe = value;
				OnPropertyChanged(nameof(TipoFe));
			}
		}

		public Anagrafica AnagraficaFiltro
		{
			get => anagraficafiltro;
			set
			{
				anagraficafiltro = value;
				OnPropertyChanged(nameof(AnagraficaFiltro));
			}
		}

		public string ElencoMovimenti
		{
			get => elencomovimenti;
			set
			{
				elencomovimenti = value;
				OnPropertyChanged(nameof(ElencoMovimenti));
			}
		}

		public string TipoReport { get; set; }

		public string TipoDocumenti
		{
			get => tipodocumenti;
			set
			{
				tipodocumenti = value;
				OnPropertyChanged(nameof(TipoDocumenti));
			}
		}

		/// <summary>
		/// Nullable so that a null value can stand for no account filter, as distinct from a real
		/// account id.
		/// </summary>
		public int? IdAccountFiltro
		{
			get => idaccountfiltro;
			set
			{
				idaccountfiltro = value;
				OnPropertyChanged(nameof(IdAccountFiltro));
			}
		}

		/// <summary>
		/// Nullable because there may be no previous receive date to show.
		/// </summary>
		public DateTime? DataUltimaRicezione
		{
			get => dataultimaricezione;
			set
			{
				dataultimaricezione = value;
				OnPropertyChanged(nameof(DataUltimaRicezione));
			}
		}

		public bool swCtrCliforSDI
		{
			get => swctrcliforsdi;
			set
			{
				swctrcliforsdi = value;
				OnPropertyChanged(nameof(swCtrCliforSDI));
			}
		}
		public bool swInserimentoClifor
		{
			get => swinserimentoclifor;
			set
			{
				swinserimentoclifor = value;
				OnPropertyChanged(nameof(swInserimentoClifor));
			}
		}
		public bool swSoloZip
		{
			get => swsolozip;
			set
			{
				swsolozip = value;
				OnPropertyChanged(nameof(swSoloZip));
			}
		}

		public string NomeStampante
		{
			get => nomestampante;
			set
			{
				nomestampante = value;
				OnPropertyChanged(nameof(NomeStampante));
			}
		}

		public bool swRiscarica
		{
			get => swriscarica;
			set
			{
				swriscarica = value;
				OnPropertyChanged(nameof(swRiscarica));
			}
		}

		public bool swRiceviData
		{
			get => swricevidata;
			set
			{
				swricevidata = value;
				OnPropertyChanged(nameof(swRiceviData));
			}
		}

		/// <summary>
		/// Uses short, which matches IdSettoreImport below.
		/// </summary>
		public short IdSettoreFiltro
        {
			get => idsettorefiltro;
			set
			{
				idsettorefiltro = value;
				OnPropertyChanged(nameof(IdSettoreFiltro));
			}
		}

		public bool swConservazione
        {
			get => swconservazione;
			set 
			{
				swconservazione = value;
				OnPropertyChanged(nameof(swConservazione));
			}
		}

		public string RegimeSpeciale
        {
			get => regimespeciale;
			set
            {
				regimespeciale = value;
				OnPropertyChanged(nameof(RegimeSpeciale));
            }
        }

		/// <summary>
		/// These auto-properties raise no change notification, so changing them from code does not
		/// update any control bound to them.
		/// </summary>
		public Articoli ArticoloMagazzino { get; set; }
		public bool swUCGestione { get; set; }
		public int SegnoFe { get; set; }
        public bool Debug { get; set; }
        /// <summary>
        /// Replacing one of these collection instances raises no notification. Bound lists follow
        /// changes only when items are added or removed in the existing instance.
        /// </summary>
        public ObservableCollection<Tabelle> ListaProvenienzaFA { get; set; }
		public ObservableCollection<Tabelle> ListaProvenienzaInvio { get; set; }
		public ObservableCollection<Tabelle> ListaTipoDocumenti { get; set; }
		public ObservableCollection<Tabelle> ListaEsitoInvio { get; set; }
		public ObservableCollection<Tabelle> ListaEsitoConsegna { get; set; }
		public ObservableCollection<Tabelle> lstConservationStates { get; set; }
		public ObservableCollection<Tabelle> lstDocumentStates { get; set; }
		public ObservableCollection<Tabelle> ListaTipoFatture { get; set; }
		public ObservableCollection<Settoriattivita> ListaSettoriAttivita { get; set; }
		public ObservableCollection<Settoriattivita> ListaSettoriAttivitaFiltro { get; set; }
		/// <summary>
		/// Unlike the plain collections around it, replacing this list raises a notification, so a
		/// combo box bound to it rebinds to the new instance.
		/// </summary>
		public ObservableSettoriattivitaList ListaSettoriAttivitaCombo
		{
			get => listasettoriattivitacombo;
			set
			{
				listasettoriattivitacombo = value;
				OnPropertyChanged(nameof(ListaSettoriAttivitaCombo));
			}
		}
		public ObservableCollection<Tabelle> ListaInvioIntermediario { get; set; }
		public ObservableCollection<Tabelle> ListaDocumentoStampato { get; set; }
		public ObservableCollection<Tabelle> ListaTipoDataDocumento { get; set; }		
		public ObservableCollection<Tabelle> ListaTipoDocumento { get; set; }
		public ObservableCollection<Tabelle> ListaTipo { get; set; }
		public ObservableCollection<string> ListaStampanti { get; set; }
		public ObservableCollection<Account> ListaAccount { get; set; }
		public ObservableCollection<Aziende> ListaAziende { get; set; }
		public ObservableCollection<Aziende> ListaAziendeParcellazione { get; set; }
        public ObservableCollection<Aziendeattivita> ListaAttivita { get; set; }
		public ObservableCollection<AziendeSedi> ListaSedi { get; set; }
		public ObservableCollection<DatiAnnuali> ListaDatiAnnuali { get; set; }
		public ObservableCollection<ClientiFornitori> ListaClifor { get; set; }
        public ObservableCollection<Causalitrasporto> ListaCausaliTrasporto { get; set; }
		public ObservableCollection<Clifordestinazioni> ListaDestinazioni { get; set; }
        public ObservableCollection<Deposito> ListaDepositi { get; set; }
        public ObservableCollection<Documentimagazzino> ListaDocmag { get; set; }
        public ObservableCollection<Tipipagamenti> ListaTipiPagamento { get; set; }
        public ObservableCollection<Vettori> ListaVettori { get; set; }
        public ObservableCollection<Lineavenditeacquisti> ListaLineaVendita { get; set; }
        public ObservableCollection<Anagrafica> ListaAnagrafica { get; set; }
		/// <summary>
		/// Notifies on replacement, so the grid bound to it follows a newly loaded list without
		/// extra code.
		/// </summary>
		public ObservableCollection<Tabellafe> ListaTabellaFE 
		{ 
			get => listatabellafe; 
			set
			{
				listatabellafe = value;
				OnPropertyChanged(nameof(ListaTabellaFE));
			}
		
		}
		/// <summary>
		/// The selected or current row from ListaTabellaFE. It notifies so detail views bound to it
		/// refresh on every change.
		/// </summary>
		public Tabellafe DocumentoTabFe
		{
			get => documentotabfe;
			set
			{
				documentotabfe = value;
				OnPropertyChanged(nameof(DocumentoTabFe));
			}

		}
        /// <summary>
        /// Notifies on replacement, as ListaTabellaFE does, so a newly loaded set of receipts
        /// appears without extra code.
        /// </summary>
        public ObservableCollection<Tabellafericevute> ElencoRicevute 
		{ 
			get => elencoricevute;
			set
			{
				elencoricevute = value;
				OnPropertyChanged(nameof(ElencoRicevute));
			}
		}
		public ObservableCollection<ElencoAttach> ElencoAttach { get; set; }
        /// <summary>
        /// Reassigning the whole Contatori object notifies. Changes to its members reach bindings
        /// only if the Contatori type notifies them itself.
        /// </summary>
        public Contatori Contatori
		{
			get => contatori;
			set
			{
				contatori = value;
				OnPropertyChanged(nameof(Contatori));
			}
		}
		public bool swBloccoInvio { get; set; }
		public ObservableCollection<ListaXML> ListaXML { get; set; }
        public StatisticheFE Statistche { get; set; }
		public ObservableCollection<Tabelle> ListaOrigineFAO { get; set; }
		public ObservableCollection<Tabelle> ListaModalitaPesca { get; set; }
		public ObservableCollection<Tabelle> ListaRegimiFiscali { get; set; }
		public ObservableCollection<Tabelle> ListaTipoInvio { get; set; }
        public string DirectoryFE { get; set; }
        /// <summary>
        /// Private SOAP client, so views cannot bind to it.
        /// </summary>
        private WSAttivazioniSoapClient WSFE { get; set; }
        public ObservableCollection<FE> ListaFE
        {
	        get => listafe;
	        set
	        {
		        listafe = value;
		        OnPropertyChanged(nameof(ListaFE));
	        }
        }

        public ObservableCollection<FEAnno> ListaFEAnno
        {
			get => listafeanno;
			set
			{
				listafeanno = value;
				OnPropertyChanged(nameof(ListaFEAnno));
			}
        }
		/// <summary>
		/// The property has the same name as its type. C# resolves FE as the property or as the
		/// type depending on where it is used.
		/// </summary>
		public FE FE { get; set; }
		public FEAnno FEAnno { get; set; }
		public int AnnoFE { get; set; }
        public AziendeSedi SedeFE { get; set; }
		public DatiAnnuali DatiAnnualiFE { get; set; }
		public ClientiFornitori CliforFE { get; set; }
		public Clifordestinazioni DestinazioneFE { get; set; }
		public string CodicePA { get; set; }
		public string EmailPEc { get; set; }
		public Tipipagamenti CondizionePagamentoFE { get; set; }
		public Certificazioni CertificazioneFE { get; set; }
		public Documentimagazzino DocumentoFE { get; set; }
		public Sezionaliiva SezionaleContabileFE { get; set; }
		public Partite PartitaApertaFE { get; set; }
		public bool swNatura { get; set; }
		/// <summary>
		/// Raises a notification, so text built here shows up in the view as soon as it is
		/// assigned.
		/// </summary>
		public string Resoconto
        {
			get => resoconto;
			set
            {
				resoconto = value;
				OnPropertyChanged(nameof(Resoconto));
            }
        }
		public DatiDocumento DatiDocumentoFE { get; set; }
		public Datife DatiFe { get; set; }
		/// <summary>
		/// Both the registration date and number are nullable so "not registered yet" can be told
		/// apart from a real value.
		/// </summary>
		public DateTime? DataRegistrazione { get; set; }
		public int? Numeroregistrazione { get; set; }
		public bool swRicreaXml { get; set; }
        public Dgmagazzino DGMagazzino { get; set; }
		public bool swSezioneFE
        {
			get => swsezionefe;
			set
            {
				swsezionefe = value;
				OnPropertyChanged(nameof(swSezioneFE));
            }
        }
		/// <summary>
		/// Notifies on replacement, so fields bound to the document's data refresh together when a
		/// new Datifedocumenti is assigned.
		/// </summary>
		public Datifedocumenti DatiFeDoc
        {
			get => datifedoc;
			set
            {
				datifedoc = value;
				OnPropertyChanged(nameof(DatiFeDoc));
            }
        }
        public ObservableCollection<Tabelle> ListaSezioniFE { get; set; }
		public ObservableCollection<Tabelle> ListaRegimeFiscale { get; set; }
		public string RegimeFiscale
        {
			get => regimefiscale;
			set
            {
				regimefiscale = value;
				OnPropertyChanged(nameof(RegimeFiscale));
            }
        }
		/// <summary>
		/// Despite the sw prefix this is a Visibility value, not a bool, so bindings can use it
		/// directly without a converter.
		/// </summary>
		public Visibility swDatiInvioRicezione
        {
			get => swdatiinvioricezione;
			set
            {
				swdatiinvioricezione = value;
				OnPropertyChanged(nameof(swDatiInvioRicezione));
            }
        }
		public string NomeZipFP { get; set; }
		public bool swRichiamoEsterno
        {
			get => swrichiamoesterno;
			set
            {
				swrichiamoesterno = value;
				OnPropertyChanged(nameof(swRichiamoEsterno));
            }
        }
		public bool swRegistraPN 
		{
			get => swregistrapn;
			set
            {
				swregistrapn = value;
				OnPropertyChanged(nameof(swRegistraPN));
            }
		}
        #endregion
		#region Dichiarazioni d'intento
		

        /// <summary>
        /// Returns the token, or null when the request fails. On failure the user sees an error box
        /// and an entry is written to the FE operation log.
        /// </summary>
        private static string CalcoloTokenEI()
		{
			string sret = null;
			string sUrl = "https://auth.intermediario.example/";
			// Posts two multipart text fields, username and secret. The secret is read from
			// InfoGlobali.
			MultipartFormDataContent form = new MultipartFormDataContent
			{
				{ new StringContent("<EI_USERNAME>"), "username" },
				{ new StringContent(InfoGlobali.SecretEIFE), "secret" }
			};
			string result = EseguiComandoEI(sUrl, form);
            // EseguiComandoEI signals failure through RispostaErroreEI, not through bridator return
            // value, so the check must be made right after the call.
            if (RispostaErroreEI == null)
            {
				// The body is passed through JsonHelper.FormatJson before deserializing, and the
				// token is read from the dati member of the reply.
				var Risposta = Newtonsoft.Json.JsonConvert.DeserializeObject<RichiestaToken>(JsonHelper.FormatJson(result));
				sret = Risposta.dati.Token;
			}
			else
            {
				// The message and the log entry both carry the numeric code and text set by
				// EseguiComandoEI, for example 998 for a KO reply or 999 for an exception.
				MessageBox.Show("CalcoloTokenEI - "+ RispostaErroreEI.CodiceErrore.ToString()+"-"+RispostaErroreEI.MessaggioErrore, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				Varie.RegistraLogOperazione("FE", "Errore - CalcoloTokenEI : " + RispostaErroreEI.CodiceErrore.ToString() + " - " + RispostaErroreEI.MessaggioErrore);
            }
            return sret;
		}

		/// <summary>
		/// Returns the raw response body, or an empty string when the service answers KO or an
		/// exception is caught. Its error codes: 998 for a KO reply on a success status, the HTTP
		/// status code for a KO reply on a failure status, and 999 for exceptions.
		/// </summary>
		private static string EseguiComandoEI(string url, MultipartFormDataContent form)
		{
			string sret = String.Empty;
			HttpResponseMessage EITrasmissioneFattureResults = null;
			// Cleared first, so a stale error from an earlier call is never read as this call's
			// result.
			RispostaErroreEI = null;
			try
			{
				// The 300-second timeout allows for slow service replies. .Result blocks the
				// calling thread until the response arrives.
				using (HttpClient client = new HttpClient { Timeout = TimeSpan.FromSeconds(300) })
				EITrasmissioneFattureResults = client.PostAsync(url, form).Result;
				// The body is read as UTF-8 text whatever the status is, because both success and
				// failure replies carry JSON that is parsed below.
				StreamReader s = new StreamReader(EITrasmissioneFattureResults.Content.ReadAsStreamAsync().Result, Encoding.UTF8);
				sret = s.ReadToEnd();
				if (EITrasmissioneFattureResults.IsSuccessStatusCode)
				{
					// Only a body that starts exactly with {"esito": is checked for KO. Any other
					// successful body is returned unchanged for the caller to parse.
					if (sret.StartsWith("{\"esito\":"))
                    {
						EsitoEI RispostaEI = Newtonsoft.Json.JsonConvert.DeserializeObject<EsitoEI>(JsonHelper.FormatJson(sret));
						if (RispostaEI.esito == "KO")
                        {
							sret = string.Empty;
							// A KO reply saying "nessun dato trovato" counts as an empty result:
							// it returns an empty string and sets no error, so the caller sees no
							// data but no failure either.
							if (RispostaEI.messaggio.ToLower() != "nessun dato trovato")
                            {
								RispostaErroreEI = new ErroreEI();
								RispostaErroreEI.CodiceErrore = 998;
								RispostaErroreEI.MessaggioErrore = "Errore comando : " + url + " " + RispostaEI.messaggio;
							}
						}
                    }
					
				}
				else
                {
					// On a failure status the body holds two JSON objects back to back. Splitting
					// on "}{" and adding "{" back to the second piece rebuilds that second object.
					// For example, {"a":1}{"esito":"KO","messaggio":"x"} yields
					// {"esito":"KO","messaggio":"x"}, which sets error code equal to the HTTP
					// status and the message "x".
					string[] xx = sret.Split("}{");
					xx[1] = "{" + xx[1];
					EsitoEI RispostaEI = Newtonsoft.Json.JsonConvert.DeserializeObject<EsitoEI>(JsonHelper.FormatJson(xx[1]));
					// If that second object is not KO, no error is set and the raw body is
					// returned even though the status was a failure.
					if (RispostaEI.esito == "KO")
					{
						RispostaErroreEI = new ErroreEI();
						RispostaErroreEI.CodiceErrore = (int)EITrasmissioneFattureResults.StatusCode;
						RispostaErroreEI.MessaggioErrore = "Errore comando : " + url +" "+ RispostaEI.messaggio;
						sret = string.Empty;
					}
				}
			}
			catch (WebException ex)
            {
				RispostaErroreEI = new ErroreEI();
				RispostaErroreEI.CodiceErrore = 999;
				RispostaErroreEI.MessaggioErrore = "Errore comando : " + url + " " + ex.Message;
			}
			catch (Exception ex)
			{
				string Errore = ex.Message;
				// Blocking on .Result wraps failures in an AggregateException, so the inner
				// exception's message is preferred when it has one, because it names the real
				// cause.
				if (ex.InnerException != null && !string.IsNullOrEmpty(ex.InnerException.Message)) Errore = ex.InnerException.Message;
				RispostaErroreEI = new ErroreEI();
				RispostaErroreEI.CodiceErrore = 999;
				RispostaErroreEI.MessaggioErrore = "Errore comando : " + url + "  " + Errore;
			}
			return sret;
		}

		/// <summary>
		/// The blocking download runs on a thread-pool thread so the UI thread stays free. The
		/// client is disposed only after the awaited task finishes, because the await sits inside
		/// the using block.
		/// </summary>
		public static async Task<string> EseguiComandoEIDownloadAsync(string url, MultipartFormDataContent form)
		{
			using (var client = new HttpClient { Timeout = TimeSpan.FromSeconds(300) })
			{
				// Esegui la richiesta di download su un thread dedicato
				return await Task.Run(() => EseguiComandoEIDownload(client, url, form));
			}
		}
		// 👉 Se vuoi davvero la versione sincrona
		public static string EseguiComandoEIDownloadSync(string url, MultipartFormDataContent form)
		{
			using (var client = new HttpClient { Timeout = TimeSpan.FromSeconds(300) })
			{
				return EseguiComandoEIDownload(client, url, form);
			}
		}
		/// <summary>
		/// Downloads a receipt archive into the temporary FP folder and returns bridator full path. It
		/// returns an empty string when there is nothing to download or when an error occurs, and
		/// RispostaErroreEI follows the same convention as EseguiComandoEI.
		/// </summary>
		private static string EseguiComandoEIDownload(HttpClient client, string url, MultipartFormDataContent form)
		{
			RispostaErroreEI = null;
			try
            {
				// The response is disposed when the try block ends, after the file has been
				// written.
				using var response = client.PostAsync(url, form).GetAwaiter().GetResult();
				// Any non-2xx status throws here and is caught below as error 999, so the KO
				// parsing that follows only ever sees successful replies.
				response.EnsureSuccessStatusCode();

				// Despite its name, this variable holds the whole body read as text. With
				// PostAsync's default behavior the content is buffered, so the same body can still
				// be read as a stream further down.
				var contentType = response.Content.ReadAsStringAsync().GetAwaiter().GetResult();
				if (contentType.StartsWith("{\"esito\":"))
				{
					EsitoEI RispostaEI = Newtonsoft.Json.JsonConvert.DeserializeObject<EsitoEI>(JsonHelper.FormatJson(contentType));
					if (RispostaEI.esito == "KO")
					{
						// The message "nessuna ricevuta da scaricare" means there is nothing to
						// fetch. The method returns an empty string with no error, while any other
						// KO message sets error 997.
						if (RispostaEI.messaggio.ToLower() != "nessuna ricevuta da scaricare")
						{
							RispostaErroreEI = new ErroreEI();
							RispostaErroreEI.CodiceErrore = 997;
							RispostaErroreEI.MessaggioErrore = "Errore comando : " + url + " " + RispostaEI.messaggio;
						}
						return string.Empty;
					}
				}
				var tempfolder = CartellaTempEI("FP\\");
                // CreateDirectory does nothing if the folder already exists, so it is safe to call
                // on every download.
                Directory.CreateDirectory(tempfolder);
				Varie.SvuotaCartella(tempfolder);
				// Recupera il nome file (dall'header Content-Disposition)
				var fileName = Path.GetFileName(response.Content.Headers.ContentDisposition?.FileName?.Replace("\"", "") ?? string.Empty);
				// A missing, blank, "." or ".." name is replaced by download.zip so the file
				// always has a usable name.
				if (string.IsNullOrWhiteSpace(fileName) || fileName == "." || fileName == "..") fileName = "download.zip";
				var destPath = Path.Combine(tempfolder, fileName);
				// Salva su disco usando un buffer grande
				using (var networkStream = response.Content.ReadAsStreamAsync().GetAwaiter().GetResult())
				{
					// FileMode.Create overwrites any file with the same name. The 81920-byte
					// buffer and SequentialScan suit a single forward copy of a large archive.
					using (var fileStream = new FileStream(destPath, FileMode.Create, FileAccess.Write, FileShare.None, 81920, FileOptions.SequentialScan))
					networkStream.CopyTo(fileStream);
				}
				// A missing Content-Length becomes 0, and the size check is then skipped.
				var expectedLength = response.Content.Headers.ContentLength ?? 0;
				var fileInfo = new FileInfo(destPath);

				// A size mismatch only warns the user. The path is still logged and returned, so
				// callers receive the file even when it may be truncated.
				if (expectedLength > 0 && fileInfo.Length != expectedLength)
				{
					MessageBox.Show("(LN) - Errore scarico documenti. Contattare Assistenza ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				}

				var exeDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
				var logFilePath = Path.Combine(exeDir, "logei.TXT");

				using (var logWriter = new StreamWriter(logFilePath, true))
				{
					// Appends one line per download to logei.TXT next to the executable: the date,
					// file name, bytes written and bytes expected. For example, a 1200-byte file
					// with a 1200-byte header gives "... - name.zip - 1200 - 1200".
					logWriter.WriteLine($"{DateTime.Now:dd/MM/yyyy} - {fileName} - {fileInfo.Length} - {expectedLength}");
				}
				return destPath;
			}
			catch (Exception ex)
			{
				// As in EseguiComandoEI, the inner exception's message is used when present, and
				// the outer one otherwise.
				string Errore = ex.InnerException?.Message;
				if (Errore == null) Errore = ex.Message;
				RispostaErroreEI = new ErroreEI() { CodiceErrore = 999, MessaggioErrore = "Errore comando : " + url + "  " + Errore };
                return string.Empty;
			}
		}
        #endregion
        #region Import Fatture
		/// <summary>
		/// Notifies so a view showing the selected XML file name updates when it is set from code.
		/// </summary>
		public string NomeFileXML 
		{
			get => nomefilexml;
			set
			{
				nomefilexml = value;
				OnPropertyChanged(nameof(NomeFileXML));
			}
		}
		public string NomeFileHtml 
		{
			get => nomefilehtml;
			set
			{
				nomefilehtml = value;
				OnPropertyChanged(nameof(NomeFileHtml));
			}
		}
		public WPFVisualizzaDocumento WDoc 
		{ 
			get => wdoc;
			set
            {
				wdoc = value;
				OnPropertyChanged(nameof(WDoc));
            }
		}
		/// <summary>
		/// Notifies, like the other import path properties, so a path chosen by code appears in the
		/// bound text box.
		/// </summary>
		public string FileImport 
		{
			get => fileimport;
			set
            {
				fileimport = value;
				OnPropertyChanged(nameof(FileImport));
            }
		}
		public string DirectoryZip
		{
			get => directoryzip;
			set
			{
				directoryzip = value;
				OnPropertyChanged(nameof(DirectoryZip));
			}
		}
		/// <summary>
		/// A bindable switch. Nothing in this code ties it to DirectoryZip or FileImport.
		/// </summary>
		public bool swTuttaCartella
		{
			get => swtuttacartella;
			set
			{
				swtuttacartella = value;
				OnPropertyChanged(nameof(swTuttaCartella));
			}
		}
		public int AnnoImportazione 
		{
			get => annoimportazione;
			set
			{
				annoimportazione = value;
				OnPropertyChanged(nameof(AnnoImportazione));
			}
		}
		public bool swImportInvio
        {
			get => swimportinvio;
			set
            {
				swimportinvio = value;
				OnPropertyChanged(nameof(swImportInvio));
            }
        }
		/// <summary>
		/// One property per schema class (ClasseFE12, ClasseFES10 and the others). They are plain
		/// auto-properties with no change notification.
		/// </summary>
		public ClasseFE12.FatturaElettronicaType Fe12Import { get; set; }
		public ClasseFES10.FatturaElettronicaType Fes10Import { get; set; }
        public ClasseFE121.FatturaElettronicaType Fe121Import { get; set; }
		public ClasseFE122.FatturaElettronicaType Fe122Import { get; set; }
        public ClasseFE123.FatturaElettronicaType Fe123Import { get; set; }
        public ClasseFES101.FatturaElettronicaType Fes101Import { get; set; }
		public ClasseFES102.FatturaElettronicaType Fes102Import { get; set; }
        /// <summary>
        /// The import summary fields below are plain auto-properties, so the view does not refresh
        /// when they change.
        /// </summary>
        public string AziendaImport { get; set; }
		public string CliforImport { get; set; }
		public DateTime DataDocumentoImport { get; set; }
		public string NumeroDocumentoImport { get; set; }
		public string PartitaIVAImport { get; set; }
		/// <summary>
		/// This is the only notifying field in the import summary, so a control bound to it follows
		/// changes.
		/// </summary>
		public short IdSettoreImport 
		{
			get => idsettoreimport;
			set
			{
				idsettoreimport = value;
				OnPropertyChanged(nameof(IdSettoreImport));
			}
		}
		public string ErroreImport { get; set; }
        #endregion
        #region parametri xml
        /// <summary>
        /// Plain strings with no notification. They are read wherever the XML parameters are
        /// needed.
        /// </summary>
        public string FormatoXml { get; set; }
		public string VersioneXml { get; set; }
		public string TipoDocumentoXml { get; set; }

		#endregion
		#region settore
		/// <summary>
		/// A Visibility value, despite the sw prefix, so it can hide or show controls directly.
		/// </summary>
		public Visibility swContabilita 
		{ 
			get => swcontabilita;
			set
            {
				swcontabilita = value;
				OnPropertyChanged(nameof(swContabilita));
            }
		}
		#endregion
		#region abilitazioni
		/// <summary>
		/// The Abilita and Disabilita flags of each pair are separate, and setting one never clears
		/// or sets the other. Code must keep each pair consistent itself.
		/// </summary>
		public bool swStampaAbilita
		{
			get => swstampaabilita;
			set
            {
				swstampaabilita = value;
				OnPropertyChanged(nameof(swStampaAbilita));
            }
		}
		public bool swStampaDisabilita
		{
			get => swstampadisabilita;
			set
			{
				swstampadisabilita = value;
				OnPropertyChanged(nameof(swStampaDisabilita));
			}
		}

		public bool swContabilitaAbilita
		{
			get => swcontabilitaabilita;
			set
			{
				swcontabilitaabilita = value;
				OnPropertyChanged(nameof(swContabilitaAbilita));
			}
		}
		public bool swContabilitaDisabilita
		{
			get => swcontabilitadisabilita;
			set
			{
				swcontabilitadisabilita = value;
				OnPropertyChanged(nameof(swContabilitaDisabilita));
			}
		}
		public bool swIntermediarioAbilita
		{
			get => swintermediarioabilita;
			set
            {
				swintermediarioabilita = value;
				OnPropertyChanged(nameof(swIntermediarioAbilita));
            }
		}
		public bool swIntermediarioDisabilita
		{
			get => swintermediariodisabilita;
			set
			{
				swintermediariodisabilita = value;
				OnPropertyChanged(nameof(swIntermediarioDisabilita));
			}
		}
		public bool swInvioAbilita
		{
			get => swinvioabilita;
			set
			{
				swinvioabilita = value;
				OnPropertyChanged(nameof(swInvioAbilita));
			}
		}
		public bool swInvioDisabilita
		{
			get => swinviodisabilita;
			set
			{
				swinviodisabilita = value;
				OnPropertyChanged(nameof(swInvioDisabilita));
			}
		}
		/// <summary>
		/// Unlike the pairs above, delivery has only this one flag, with no Disabilita counterpart.
		/// </summary>
		public bool swConsegnaAbilita
		{
			get => swconsegnaabilita;
			set
            {
				swconsegnaabilita = value;
				OnPropertyChanged(nameof(swConsegnaAbilita));
            }
		}
		#endregion
	}
}
