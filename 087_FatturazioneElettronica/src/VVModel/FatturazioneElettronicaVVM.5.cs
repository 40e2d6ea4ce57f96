/*
 * Builds the view-model state for an invoice-management screen: the constructor loads lookup data
 * through the provider and ArchiviProvider, fills fixed code/description tables used as filter and
 * choice lists, lists installed printers, creates the FE folder and picks the current company. The
 * order matters: provider is assigned before any load, the company is chosen before
 * ImpostaAziendaFE, and InizioCaricaXSD runs last. InizioCaricaXSD turns four embedded XSD
 * resources into four XmlReaderSettings, one per schema version. All four share one resolver,
 * which maps the signature-schema import to a copy in the temp folder. Most scalar properties
 * raise OnPropertyChanged on every assignment so bound controls refresh.
 */
using Controlli;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using System;
using System.Collections.ObjectModel;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Linq.Expressions;
using System.Runtime.InteropServices;
using System.Windows;
using System.Windows.Interop;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Stores the value in swconsegnadisabilita and raises OnPropertyChanged with the property
        /// name; the event fires on every assignment, even when the new value equals the old one.
        /// </summary>
        public bool swConsegnaDisabilita
        {
            get { return swconsegnadisabilita; }
            set
            {
                swconsegnadisabilita = value;
                OnPropertyChanged("swConsegnaDisabilita");
            }
        }

        /// <summary>
        /// These collections are plain auto-properties, so assigning a new collection raises no
        /// change notification; a bound view only follows adds and removes made inside the instance
        /// it already holds.
        /// </summary>
        public ObservableCollection<Tabellafe> ListaFp { get; set; }
        public ObservableCollection<FpAde> ListaFpAde { get; set; }
        public ObservableCollection<FpSoloFe> ListaFpSoloFe { get; set; }
        public ObservableCollection<FpEvbetec> ListaEvbetec { get; set; }

        /// <summary>
        /// The counters are plain auto-properties with no OnPropertyChanged call, so assigning one
        /// alone does not refresh a bound control.
        /// </summary>
        public int NrFp
        {
            get;
            set;
        }
        public int NrSoloFe
        {
            get;
            set;
        }
        public int NrEvbetec
        {
            get;
            set;
        }
        public int NrAdE
        {
            get;
            set;
        }

        /// <summary>
        /// Same pattern as the counters above: public get and set, default 0, no notification and
        /// no link in the shown code between found, missing and difference values.
        /// </summary>
        public int NrTrovati
        {
            get;
            set;
        }

        public int NrMancanti
        {
            get;
            set;
        }

        public int NrDifferenza
        {
            get;
            set;
        }

        /// <summary>
        /// Accepts any string including null or empty, with no check; the setter only stores and
        /// notifies.
        /// </summary>
        public string RiscaricaXmlTesto
        {
            get { return riscaricaxmltesto; }
            set
            {
                riscaricaxmltesto = value;
                OnPropertyChanged("RiscaricaXmlTesto");
            }
        }

        /// <summary>
        /// Same notify-on-set pattern as RiscaricaXmlTesto, holding whatever company name is
        /// assigned.
        /// </summary>
        public string RagioneAzienda
        {
            get { return ragioneazienda; }
            set
            {
                ragioneazienda = value;
                OnPropertyChanged("RagioneAzienda");
            }
        }

        /// <summary>
        /// Holds the DatiClienteFE object from the WSAttivazioni service types; the setter keeps
        /// the reference it is given and notifies bound controls.
        /// </summary>
        public LibreriaWS.WSAttivazioni.DatiClienteFE DatiAnagraficiLicenza
        {
            get { return datianagraficilicenza; }
            set
            {
                datianagraficilicenza = value;
                OnPropertyChanged("DatiAnagraficiLicenza");
            }
        }

        /// <summary>
        /// Null until InizioCaricaXSD runs at the end of the constructor; the public setter lets
        /// any caller replace the settings afterwards.
        /// </summary>
        public XmlReaderSettings XSD12Setting
        {
            get;
            set;
        }

        /// <summary>
        /// Filled by the same routine from the XsdFE121 resource, with the same validation flags as
        /// XSD12Setting.
        /// </summary>
        public XmlReaderSettings XSD121Setting
        {
            get;
            set;
        }

        /// <summary>
        /// Built from the XsdFE122 resource; it differs from the other three settings only in the
        /// schema it holds.
        /// </summary>
        public XmlReaderSettings XSD122Setting
        {
            get;
            set;
        }

        /// <summary>
        /// Built last from the XsdFE123 resource, after the other three settings.
        /// </summary>
        public XmlReaderSettings XSD123Setting
        {
            get;
            set;
        }

        /// <summary>
        /// Stores and notifies like the other string properties; no value is checked against
        /// ListaTipoDocumento or any other list.
        /// </summary>
        public string TipoDocumentoParcella
        {
            get { return tipodocumentoparcella; }
            set
            {
                tipodocumentoparcella = value;
                OnPropertyChanged("TipoDocumentoParcella");
            }
        }

        /// <summary>
        /// As a field initializer this runs before the constructor body, so the default printer is
        /// looked up even when the debug dialog below makes the constructor return early.
        /// </summary>
        string nomestampante = Libreria.Stampante.CercaStampanteDefault();

        /// <summary>
        /// Runs the setup in a fixed order: licence first, then data loads, fixed tables, printers,
        /// FE folder, company, origin and account, and finally the XSD settings.
        /// </summary>
        public FatturazioneElettronicaVVM(FatturazioneElettronicaProvider provider)
        {
            // The global licence is copied first so the debug dialog can show it as the starting
            // value and, if confirmed, overwrite only this instance's copy.
            LicenzaUsoFE = Libreria.InfoGlobali.LicenzaUso;

            if (Libreria.InfoGlobali.ModalitaDebug) {
                var input = new Controlli.InputBox("Imposta licenza d'uso", TipoTexbox.Testo, 20);
                input.Valore = LicenzaUsoFE;
                input.ShowDialog();
                // DialogResult is a nullable bool, so both a closed window (null) and a cancel
                // (false) count as not confirmed; in that case none of the steps below run and
                // provider, lists and XSD settings keep their default values.
                if (input.DialogResult == null || input.DialogResult == false) return;
                LicenzaUsoFE = input.ValoreStringa;
            }

            this.provider = provider;
            // Each list is loaded once here from the provider or ArchiviProvider; later changes in
            // storage are not seen until something reloads them.
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            // Companies are read twice, with the flag false and then true, into two separate
            // lists; AziendaCorrente below is chosen only from the first.
            ListaAziende = provider.GetAziende(false);
            ListaAziendeParcellazione = provider.GetAziende(true);
            ListaAttivita = provider.GetAttivita();
            ListaSedi = provider.GetSedi();
            ListaDatiAnnuali = provider.GetDatiAnnuali();
            ListaClifor = provider.GetClientiFornitori();
            ListaCausaliTrasporto = provider.GetCausaliTrasporto();
            ListaDestinazioni = provider.GetDestinazioni();
            ListaAnagrafica = provider.ListaAnagrafica();
            ListaDepositi = provider.GetDepositi();
            ListaDocmag = ArchiviProvider.GetDocumentiMagazzino();
            ListaTipiPagamento = ArchiviProvider.GetCondizioniPagamento();
            ListaVettori = provider.GetVettori();
            ListaLineaVendita = provider.GetLineaVendita();
            ListaAccount = provider.GetaAccount();
            ListaSettoriAttivita = provider.LeggiSettoriAttivita();
            // The ObservableCollection constructor copies the items into a new list, so inserting
            // the "Tutti" entry with Id 0 at index 0 changes only the filter list and not
            // ListaSettoriAttivita; the item objects themselves are shared.
            ListaSettoriAttivitaFiltro = new ObservableCollection<Settoriattivita>(ListaSettoriAttivita);
            ListaSettoriAttivitaFiltro.Insert(0, new Settoriattivita { Id = 0, Descrizione = "Tutti" });
            ListaSettoriAttivitaCombo = new ObservableSettoriattivitaList();
            // Table 135 is read twice, once in default order and once with
            // OrdineTabelle.CODICE_DECRESCENTE, so ListaRegimeFiscale and ListaRegimiFiscali hold
            // the same entries in different orders.
            ListaRegimeFiscale = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(135);
            ListaOrigineFAO = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(163);
            ListaModalitaPesca = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(164);
            ListaRegimiFiscali = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(135, Libreria.GestioneTabelle.OrdineTabelle.CODICE_DECRESCENTE);
            // The first entry has a null code labelled "Tutti", so choosing it carries no origin
            // code; the four real codes MAG, HTL, PAR and CON follow.
            ListaProvenienzaFA = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaProvenienzaFA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaProvenienzaFA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "MAG", Descrizione = "Magazzino" });
            ListaProvenienzaFA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "HTL", Descrizione = "Hotel" });
            ListaProvenienzaFA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "PAR", Descrizione = "Parcellazione" });
            ListaProvenienzaFA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "CON", Descrizione = "Contabilità" });
            // Same four codes without a null entry, so any item picked from this list carries one
            // of them.
            ListaProvenienzaInvio = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaProvenienzaInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "MAG", Descrizione = "Magazzino" });
            ListaProvenienzaInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "HTL", Descrizione = "Hotel" });
            ListaProvenienzaInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "PAR", Descrizione = "Parcellazione" });
            ListaProvenienzaInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "CON", Descrizione = "Contabilità" });
            ListaTipoDocumenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoDocumenti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Mai inviati" });
            ListaTipoDocumenti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "R", Descrizione = "Reinvio" });
            // ListaEsitoInvio, ListaInvioIntermediario and ListaDocumentoStampato share one code
            // scheme: T for all, S for yes and N for no.
            ListaEsitoInvio = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaEsitoInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "Tutti" });
            ListaEsitoInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Inviata" });
            ListaEsitoInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Non Inviata" });
            ListaInvioIntermediario = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaInvioIntermediario.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "Tutti" });
            ListaInvioIntermediario.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Inviata intermediario" });
            ListaInvioIntermediario.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Non inviata intermediario" });
            ListaDocumentoStampato = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaDocumentoStampato.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "Tutti" });
            ListaDocumentoStampato.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Documento stampato" });
            ListaDocumentoStampato.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Documento non stampato" });
            // These codes choose which date a range filter is applied to: document date (D),
            // scarico date (S) or SDI receipt date (R).
            ListaTipoDataDocumento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoDataDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Data documento" });
            ListaTipoDataDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Data scarico" });
            ListaTipoDataDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "R", Descrizione = "Data ricezione SDI" });
            // Mixes letter codes with digit codes; code 9 is described as the non-delivered set
            // without the cases that code 0 covers, so 0 and 9 together match the same set as N.
            ListaEsitoConsegna = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaEsitoConsegna.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "Tutti" });
            ListaEsitoConsegna.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Consegnata" });
            ListaEsitoConsegna.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Non consegnata" });
            ListaEsitoConsegna.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "mancato recapito SI(0000000)/MC(0000000)" });
            ListaEsitoConsegna.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1", Descrizione = "Decorrenza termini" });
            ListaEsitoConsegna.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "9", Descrizione = "Non consegnata escludi mancato recapito SI(0000000)/MC(0000000)" });
            // stati di conservazione
            lstConservationStates = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The first entry has a single space as bridator code so an unset conservation state can be
            // shown and chosen as blank.
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = " ", Descrizione = " " });
            // Conservation codes run from "0" to "10" as strings, so "10" is two characters long
            // while the others are one.
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "Non pronto" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1", Descrizione = "Da conservare" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "2", Descrizione = "Da firmare" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "3", Descrizione = "Firmato" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "4", Descrizione = "Inviato in conservazione" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "5", Descrizione = "In accettazione" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "6", Descrizione = "Accettato" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "7", Descrizione = "Conservato" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "8", Descrizione = "Con errori" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "9", Descrizione = "Rifiutato" });
            lstConservationStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "10", Descrizione = "Cancellato" });
            //Stati di ricezione
            lstDocumentStates = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The blank first entry uses two spaces so it has the same width as the two-digit
            // codes "01" to "41"; every entry, the blank one included, carries Sottotipo S or N.
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "  ", Descrizione = " ", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "01", Descrizione = "Accettata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "02", Descrizione = "Accettata dal Destinatario", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "03", Descrizione = "Accolta", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "04", Descrizione = "Accolta con calcolo non conforme", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "05", Descrizione = "Accolta e vers. Addebitato", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "06", Descrizione = "Accolta e vers. Eseguito", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "07", Descrizione = "Accolta esito INTRASTAT", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "08", Descrizione = "Accolta ma vers. Rifiutato", Sottotipo = "N" });
            // Sottotipo is S for states such as 09 Annullata, 13 and 14 control errors, 20
            // Decorrenza Termini, 36 Respinta and 40 Scartata, and N for the others, so code can
            // split states on this flag without listing their codes.
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "09", Descrizione = "Annullata", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "10", Descrizione = "Archiviata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "11", Descrizione = "Con Certificazioni Respinte", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "12", Descrizione = "Consegnata al Destinatario", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "13", Descrizione = "Controllo con Errori Bloccanti", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "14", Descrizione = "Controllo con Errori non Bloccanti", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "15", Descrizione = "Controllo con Esito Positivo", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "16", Descrizione = "Da Controllare", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "17", Descrizione = "Da Elaborare", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "18", Descrizione = "Da firmare", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "19", Descrizione = "Da Inviare", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "20", Descrizione = "Decorrenza Termini", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "21", Descrizione = "Elaborata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "22", Descrizione = "Eliminato", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "23", Descrizione = "Firma non Valida", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "24", Descrizione = "Firmata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "25", Descrizione = "Firmato", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "26", Descrizione = "Formato Errato", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "27", Descrizione = "Importato", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "28", Descrizione = "Impossibilita' di Recapito", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "29", Descrizione = "Inviata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "30", Descrizione = "Invio non riuscito", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "31", Descrizione = "Mancata Consegna", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "32", Descrizione = "Non Congrua", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "33", Descrizione = "Non Richiesto", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "34", Descrizione = "PEC Accettata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "35", Descrizione = "PEC Consegnata", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "36", Descrizione = "Respinta", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "37", Descrizione = "Ricevuta Assente", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "38", Descrizione = "Ricevuta Presente", Sottotipo = "N" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "39", Descrizione = "Rifiutata dal Destinatario", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "40", Descrizione = "Scartata", Sottotipo = "S" });
            lstDocumentStates.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "41", Descrizione = "Scartata e vers. Rifiutato", Sottotipo = "S" });
            // Only A and V with no "all" entry, so a choice here always names one of the two
            // invoice directions.
            ListaTipoFatture = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoFatture.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Fatture passive" });
            ListaTipoFatture.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "V", Descrizione = "Fatture attive" });
            // A null first code labelled "Tutti documenti" again means no filter; the other
            // entries are two-letter document type codes.
            ListaTipoDocumento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Tutti documenti" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "FT", Descrizione = "Fattura" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "FD", Descrizione = "Fattura differita" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "NC", Descrizione = "Nota credito" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "ND", Descrizione = "Nota debito" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "AT", Descrizione = "Autofattura" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "FS", Descrizione = "Fattura semplificata" });
            ListaTipoDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "NS", Descrizione = "Nota credito semplificata" });
            // Same null-first pattern, followed by the codes PA, BB and AU.
            ListaTipo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Tutti documenti" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "PA", Descrizione = "Verso la PA" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "BB", Descrizione = "Verso privati (B2B)" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "AU", Descrizione = "Autofattura-integrazione" });
            //Sezioni dati fatture elettroniche
            ListaSezioniFE = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The six section codes have no blank or "all" entry, so each choice names exactly one
            // section.
            ListaSezioniFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "OA", Descrizione = "Ordine acquisto" });
            ListaSezioniFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "CO", Descrizione = "Dati contratto" });
            ListaSezioniFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "CV", Descrizione = "Dati convenzione" });
            ListaSezioniFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "RI", Descrizione = "Dati ricezione" });
            ListaSezioniFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "FC", Descrizione = "Fatture collegate" });
            ListaSezioniFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "BO", Descrizione = "Dati DDT" });
            //Tipo invio XML
            ListaTipoInvio = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // Reuses the A and V codes of ListaTipoFatture, adding a null first entry for "Tutti".
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Acquisti" });
            ListaTipoInvio.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "V", Descrizione = "Vendite" });
            //Stampanti
            ListaStampanti = new ObservableCollection<string>();
            // InstalledPrinters is read by index from the static PrinterSettings collection, which
            // lists printer names known to the system at the time of the call.
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++)
                ListaStampanti.Add(PrinterSettings.InstalledPrinters[i]);

            // OrderBy gives a sorted copy with the default culture-aware string comparer, and
            // ListaStampanti is replaced with that copy instead of being sorted in place.
            ListaStampanti = new ObservableCollection<string>(ListaStampanti.OrderBy(x => x));
            // The web service instance is assigned before LeggiDatiFE runs.
            WSFE = EndPoints.CreaIstanzaWSAttivazioni();
            LeggiDatiFE();
            // The path is a UNC share built per database, for example server SRV, share DATI and
            // database DB1 give \\SRV\DATI\Telematici\DB1\FE, so each database keeps bridator own FE
            // files.
            DirectoryFE = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\" + Libreria.InfoGlobali.DatabaseCorrente + "\\FE";
            // Directory.CreateDirectory also creates any missing parent folders, such as
            // Telematici or the database folder, and throws if the share cannot be reached or
            // written.
            if (!Directory.Exists(DirectoryFE)) Directory.CreateDirectory(DirectoryFE);
            // The three flags start as false for each new instance; other code may set them later.
            swRichiamoEsterno = false;
            swRegistraPN = false;
            swUCGestione = false;
            // The company whose Id matches the global current id wins; for example with global id
            // 5 and companies 3 and 5 it picks 5, while with companies 3 and 7 it falls back to 3,
            // the first one; with an empty list it stays null.
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == Libreria.InfoGlobali.IdAziendaCorrente);
            if (AziendaCorrente == null && ListaAziende != null && ListaAziende.Count() > 0)
                AziendaCorrente = ListaAziende.First();
            // ImpostaAziendaFE runs only after AziendaCorrente is chosen.
            ImpostaAziendaFE();

            //Imposto la priovenienza in base al modulo di provenienza
            if (Libreria.InfoGlobali.ModuloUtente == 3 || Libreria.InfoGlobali.ModuloUtente == 13)
                Provenienza = "MAG";
            else if (Libreria.InfoGlobali.ModuloUtente == 6 || Libreria.InfoGlobali.ModuloUtente == 7)
                Provenienza = "HTL";
            else if (Libreria.InfoGlobali.ModuloUtente == 4)
                Provenienza = "PAR";
            else if (Libreria.InfoGlobali.ModuloUtente == 2)
                Provenienza = "MAG";

            // Visibility.Hidden keeps the element's layout space while hiding it, unlike
            // Collapsed; the activation check for module 2 is made against today's date.
            swContabilita = Visibility.Visible;
            if (Libreria.Varie.controlloattivazionemodulo(2, DateTime.Today) == false)
                swContabilita = Visibility.Hidden;
            ImpostaAccount();

            // Debug simply mirrors the global ModalitaDebug flag at construction time.
            Debug = false;
            if (Libreria.InfoGlobali.ModalitaDebug) Debug = true;

            // XSD loading comes last, so the four settings are ready only once the constructor has
            // finished.
            InizioCaricaXSD();
        }


        /// <summary>
        /// Builds a separate XmlReaderSettings for each embedded schema, in the order 12, 121, 122
        /// and 123, with one shared resolver and one shared serializer.
        /// </summary>
        void InizioCaricaXSD()
        {
            // Get the Assembly (to retrieve the XSD resource from)
            System.Reflection.Assembly thisExe = GetType().Assembly;

            // Compile/Update XmlSchema Objects from XSD resources

            // we only need a XmlSerializer to convert the XSD to a XmlSchema object
            XmlSerializer XSDserializer = new XmlSerializer(typeof(XmlSchema));
            // The resolver's base is the temp folder, and the URL of the imported signature schema
            // is mapped to schema1.xsd, which the next lines place in that same folder.
            var myResolver = new MyXmlResolver(new Uri(System.IO.Path.GetTempPath()));
            myResolver.UriMap.Add("http://www.w3.org/TR/2002/REC-xmldsig-core-20020212/xmldsig-core-schema.xsd", "schema1.xsd");
            // The signature schema is written there from this assembly when it is missing.
            string schemaFirma = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "schema1.xsd");
            // The file is written only when it is absent; an existing schema1.xsd in the temp
            // folder is reused as it is, and the using statement disposes both streams after the
            // copy.
            if (!File.Exists(schemaFirma))
                using (Stream origine = thisExe.GetManifestResourceStream("FatturazioneElettronica.XSD.schema1.xsd"), destinazione = File.Create(schemaFirma))
                    origine.CopyTo(destinazione);

            // for each schema resource, create and compile a XmlSchema object for data validation
            Stream XSDstream = null;
            // Both variables are reused by each of the four blocks below, each block overwriting
            // the previous stream and schema.
            XmlSchema XSDschema = null;

            // Each embedded resource is deserialized into an XmlSchema and added to bridator own
            // XmlReaderSettings, so every format version validates against exactly one schema; if
            // a resource name does not match the manifest, GetManifestResourceStream returns null
            // and deserialization fails.
            XSDstream = thisExe.GetManifestResourceStream("FatturazioneElettronica.XSD.XsdFE12.xsd");
            // XmlSerializer turns the XSD text into an XmlSchema object model; a malformed
            // resource makes Deserialize throw, stopping the constructor before the later settings
            // are built.
            XSDschema = (XmlSchema)XSDserializer.Deserialize(XSDstream);
            XSD12Setting = new XmlReaderSettings();
            XSD12Setting.ValidationType = ValidationType.Schema;
            // All four settings share one resolver instance, so a change to bridator UriMap affects
            // every schema version.
            XSD12Setting.Schemas.XmlResolver = myResolver;
            XSD12Setting.Schemas.Add(XSDschema);
            // With ReportValidationWarnings, warnings are also passed to a ValidationEventHandler;
            // when no handler is attached, warnings are dropped and only errors are thrown as
            // XmlSchemaValidationException.
            XSD12Setting.ValidationFlags |= XmlSchemaValidationFlags.ReportValidationWarnings;


            // Same steps as the block above, but for the XsdFE121 resource and the XSD121Setting
            // property.
            XSDstream = thisExe.GetManifestResourceStream("FatturazioneElettronica.XSD.XsdFE121.xsd");
            XSDschema = (XmlSchema)XSDserializer.Deserialize(XSDstream);
            XSD121Setting = new XmlReaderSettings();
            XSD121Setting.ValidationType = ValidationType.Schema;
            XSD121Setting.Schemas.XmlResolver = myResolver;
            XSD121Setting.Schemas.Add(XSDschema);
            XSD121Setting.ValidationFlags |= XmlSchemaValidationFlags.ReportValidationWarnings;


            // The same steps again for XsdFE122; each settings object gets its own schema set, so
            // the versions do not mix.
            XSDstream = thisExe.GetManifestResourceStream("FatturazioneElettronica.XSD.XsdFE122.xsd");
            XSDschema = (XmlSchema)XSDserializer.Deserialize(XSDstream);
            XSD122Setting = new XmlReaderSettings();
            XSD122Setting.ValidationType = ValidationType.Schema;
            XSD122Setting.Schemas.XmlResolver = myResolver;
            XSD122Setting.Schemas.Add(XSDschema);
            XSD122Setting.ValidationFlags |= XmlSchemaValidationFlags.ReportValidationWarnings;


            // Last block, for XsdFE123; if it fails, the first three settings are already
            // assigned.
            XSDstream = thisExe.GetManifestResourceStream("FatturazioneElettronica.XSD.XsdFE123.xsd");
            XSDschema = (XmlSchema)XSDserializer.Deserialize(XSDstream);
            XSD123Setting = new XmlReaderSettings();
            XSD123Setting.ValidationType = ValidationType.Schema;
            XSD123Setting.Schemas.XmlResolver = myResolver;
            XSD123Setting.Schemas.Add(XSDschema);
            XSD123Setting.ValidationFlags |= XmlSchemaValidationFlags.ReportValidationWarnings;
        }
    }
}
