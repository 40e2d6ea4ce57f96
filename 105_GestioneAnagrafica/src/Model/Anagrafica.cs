/*
 * Holds one subject record as a flat set of bindable properties, each backed by a private field
 * whose setter stores the value and then calls OnPropertyChanged with the property's own name. The
 * setters do no equality check, so assigning an unchanged value still notifies. Validation goes
 * through IDataErrorInfo: binding asks the indexer column by column, and the indexer sets IsValid
 * and returns a message only for an empty RagionprineVane. TipoSoggetto drives PersonaFisica,
 * while RicercaInterna and ToString are rebuilt from the name fields on each read. Length, case
 * and digit rules appear only as attributes, and no setter here trims, pads or upper-cases what it
 * stores.
 */
using System;
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;

namespace GestioneAnagrafica.Model
{
    /// <summary>
    /// Marks the type for runtime serialization, which works on fields, so the derived
    /// RicercaInterna and the ToString text are not stored and are rebuilt from the fields when
    /// read.
    /// </summary>
    [Serializable]
    public class Anagrafica : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Defaults for a new record. TipoSoggetto is assigned through bridator property rather than the
        /// field, so PersonaFisica is derived at construction too.
        /// </summary>
        public Anagrafica()
        {
            TipoSoggetto = "01";

            // The assignment goes through the setter, so OnPropertyChanged("Sesso") is already
            // called while the object is still being constructed.
            Sesso = "M";
        }

        public string Error
        {
            // Always null, so there is no record-level message and errors surface only per column
            // through the indexer below.
            get { return null; }
        }
        /// <summary>
        /// Called by the form for each bound property. Only RagionprineVane is required here; every
        /// other column always returns null.
        /// </summary>
        public string this[string columnName] 
        {
            get
            {
                // IsValid is reset on every call. It therefore reflects only the column asked
                // about last: querying any other column sets it back to true, even while
                // RagionprineVane is still empty.
                IsValid = true;

                string msg = "Campo obbligatorio";

                string result = null;

                // Any column name other than the single case, including null or an unknown name,
                // falls through and leaves result null.
                switch (columnName)
                {
                    case "RagionprineVane":
                        // IsNullOrEmpty treats both null and "" as missing, but a value made only
                        // of spaces, such as "   ", passes and produces no message.
                        if (string.IsNullOrEmpty(RagionprineVane)) result = msg;
                        break;
                };

                // IsValid turns false only when a message was produced, so for every other column
                // it keeps the true set by the reset above.
                if (result != null) IsValid = false;

                return result;
            }
        }

        private int id;
        /// <summary>
        /// A plain int, so a new record reads 0 until an Id is assigned.
        /// </summary>
        public int Id
        {
            get
            { return id; }
            set
            { id = value; OnPropertyChanged("Id"); }
        }

        private string ricercabreve;
        /// <summary>
        /// The length limit exists only as an attribute, and the setter below stores a string of
        /// any length exactly as given.
        /// </summary>
        [LunghezzaMax(20)]
        public string RicercaBreve
        {
            get
            { return ricercabreve; }
            set
            { ricercabreve = value; OnPropertyChanged("RicercaBreve"); }
        }

        private string tiposoggetto;
        public string TipoSoggetto
        {
            get
            { return tiposoggetto; }
            // This setter raises no notification named TipoSoggetto; the only notification it
            // causes comes from the PersonaFisica setter.
            set
            {
                tiposoggetto = value;
                // Each assignment recomputes PersonaFisica through Varie.PersonaFisica, even when
                // the new code equals the old one, so PersonaFisica is re-notified every time.
                PersonaFisica = Varie.PersonaFisica(tiposoggetto);
            }
        }

        private string cognome;
        [LunghezzaMax(24)]
        public string Cognome
        {
            get
            { return cognome; }
            set
            { cognome = value; OnPropertyChanged("Cognome"); }
        }

        private string nome;
        [LunghezzaMax(20)]
        public string Nome
        {
            get
            { return nome; }
            set
            { nome = value; OnPropertyChanged("Nome"); }
        }

        private string ragionprinevane;
        [LunghezzaMax(60)]
        public string RagionprineVane
        {
            get
            { return ragionprinevane; }
            set
            { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

        private string descrizioneinterna;
        [LunghezzaMax(60)]
        public string DescrizioneInterna
        {
            get
            { return descrizioneinterna; }
            set
            { descrizioneinterna = value; OnPropertyChanged("DescrizioneInterna"); }
        }

        /// <summary>
        /// Read-only and computed on each read, with no backing field and no notification of bridator
        /// own. It uses DescrizioneInterna when that holds text, otherwise RagionprineVane. For
        /// example, an empty DescrizioneInterna with RagionprineVane "Hotel Alfa" gives "Hotel
        /// Alfa".
        /// </summary>
        public string RicercaInterna
        {
            get { if (string.IsNullOrEmpty(descrizioneinterna)) return ragionprinevane; else return descrizioneinterna; }
        }

        private string codicefiscale;
        /// <summary>
        /// ToUpper(true) is only declared here, and the setter keeps the case it receives: "abc"
        /// stays "abc" in the field.
        /// </summary>
        [LunghezzaMax(16)]
        [ToUpper(true)]
        public string CodiceFiscale
        {
            get
            { return codicefiscale; }
            set
            { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }

        private string partitaiva;
        [LunghezzaMax(12)]
        public string PartitaIva
        {
            get
            { return partitaiva; }
            set
            { partitaiva = value; OnPropertyChanged("PartitaIva"); }
        }

        private string sesso;
        [LunghezzaMax(1)]
        public string Sesso
        {
            get
            { return sesso; }
            set
            { sesso = value; OnPropertyChanged("Sesso"); }
        }

        private DateTime? datanascita;
        /// <summary>
        /// Null means no date recorded, which a nullable DateTime keeps distinct from
        /// DateTime.MinValue.
        /// </summary>
        public DateTime? DataNascita
        {
            get
            { return datanascita; }
            set
            { datanascita = value; OnPropertyChanged("DataNascita"); }
        }

        private string luogonascita;
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string LuogoNascita
        {
            get
            { return luogonascita; }
            set
            { luogonascita = value; OnPropertyChanged("LuogoNascita"); }
        }

        private int? tipologiaindirizzolegale;
        /// <summary>
        /// Null means no type chosen, which a nullable int keeps distinct from 0.
        /// </summary>
        public int? TipologiaIndirizzoLegale
        {
            get
            { return tipologiaindirizzolegale; }
            set
            { tipologiaindirizzolegale = value; OnPropertyChanged("TipologiaIndirizzoLegale"); }
        }

        private string indirizzolegale;
        [LunghezzaMax(35)]
        public string IndirizzoLegale
        {
            get
            { return indirizzolegale; }
            set
            { indirizzolegale = value; OnPropertyChanged("IndirizzoLegale"); }
        }

        private string numerocivicolegale;
        [LunghezzaMax(10)]
        public string NumeroCivicoLegale
        {
            get
            { return numerocivicolegale; }
            set
            { numerocivicolegale = value; OnPropertyChanged("NumeroCivicoLegale"); }
        }

        private string indirizzolegalecompleto;
        /// <summary>
        /// Stored on its own: nothing here composes it from IndirizzoLegale, NumeroCivicoLegale,
        /// ComuneLegale or CapLegale, and changing those leaves it untouched.
        /// </summary>
        public string IndirizzoLegaleCompleto
        {
            get
            { return indirizzolegalecompleto; }
            set
            { indirizzolegalecompleto = value; OnPropertyChanged("IndirizzoLegaleCompleto"); }
        }

        private string comunelegale;
        [LunghezzaMax(4)]
        public string ComuneLegale
        {
            get
            { return comunelegale; }
            set
            { comunelegale = value; OnPropertyChanged("ComuneLegale"); }
        }

        private string localitalegale;
        [LunghezzaMax(35)]
        [ToUpper(true)]
        public string LocalitaLegale
        {
            get
            { return localitalegale; }
            set
            { localitalegale = value; OnPropertyChanged("LocalitaLegale"); }
        }

        private string caplegale;
        /// <summary>
        /// The legal postcode is text of up to 10 characters, so leading zeros and letters are kept
        /// as typed, unlike the numeric CapDomicilio below.
        /// </summary>
        [LunghezzaMax(10)]
        public string CapLegale
        {
            get
            { return caplegale; }
            set
            { caplegale = value; OnPropertyChanged("CapLegale"); }
        }

        private string codicefiscaleestero;
        [LunghezzaMax(16)]
        public string CodiceFiscaleEstero
        {
            get
            { return codicefiscaleestero; }
            set
            { codicefiscaleestero = value; OnPropertyChanged("CodiceFiscaleEstero"); }
        }

        private string codiceivaestero;
        [LunghezzaMax(12)]
        public string CodiceIvaEstero
        {
            get
            { return codiceivaestero; }
            set
            { codiceivaestero = value; OnPropertyChanged("CodiceIvaEstero"); }
        }

        private string statofederato;
        [LunghezzaMax(24)]
        public string StatoFederato
        {
            get
            { return statofederato; }
            set
            { statofederato = value; OnPropertyChanged("StatoFederato"); }
        }

        private DateTime? datacambiolegale;
        public DateTime? DataCambioLegale
        {
            get
            { return datacambiolegale; }
            set
            { datacambiolegale = value; OnPropertyChanged("DataCambioLegale"); }
        }

        private string numerotelefono1;
        /// <summary>
        /// The first phone number allows 30 characters, twice the 15 allowed for the other numbers
        /// below.
        /// </summary>
        [LunghezzaMax(30)]
        public string NumeroTelefono1
        {
            get
            { return numerotelefono1; }
            set
            { numerotelefono1 = value; OnPropertyChanged("NumeroTelefono1"); }
        }

        private string numerotelefono2;
        [LunghezzaMax(15)]
        public string NumeroTelefono2
        {
            get
            { return numerotelefono2; }
            set
            { numerotelefono2 = value; OnPropertyChanged("NumeroTelefono2"); }
        }

        private string numerotelefono3;
        [LunghezzaMax(15)]
        public string NumeroTelefono3
        {
            get
            { return numerotelefono3; }
            set
            { numerotelefono3 = value; OnPropertyChanged("NumeroTelefono3"); }
        }

        private string numerofax;
        [LunghezzaMax(15)]
        public string NumeroFax
        {
            get
            { return numerofax; }
            set
            { numerofax = value; OnPropertyChanged("NumeroFax"); }
        }

        private string numerocellulare;
        [LunghezzaMax(15)]
        public string NumeroCellulare
        {
            get
            { return numerocellulare; }
            set
            { numerocellulare = value; OnPropertyChanged("NumeroCellulare"); }
        }

        private DateTime? datacambiodomicilio;
        public DateTime? DataCambioDomicilio
        {
            get
            { return datacambiodomicilio; }
            set
            { datacambiodomicilio = value; OnPropertyChanged("DataCambioDomicilio"); }
        }

        private string indirizzodomicilio;
        [LunghezzaMax(35)]
        public string IndirizzoDomicilio
        {
            get
            { return indirizzodomicilio; }
            set
            { indirizzodomicilio = value; OnPropertyChanged("IndirizzoDomicilio"); }
        }

        private string comunedomicilio;
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string ComuneDomicilio
        {
            get
            { return comunedomicilio; }
            set
            { comunedomicilio = value; OnPropertyChanged("ComuneDomicilio"); }
        }

        private int? capdomicilio;
        /// <summary>
        /// Held as an int, so leading zeros are not part of the value: a postcode 00123 is stored
        /// as 123. This class does no padding back to five digits itself.
        /// </summary>
        [CifreIntere(5)]
        [RiempiConZeri(true)]
        public int? CapDomicilio
        {
            get
            { return capdomicilio; }
            set
            { capdomicilio = value; OnPropertyChanged("CapDomicilio"); }
        }

        private string telefonodomicilio;
        [LunghezzaMax(15)]
        public string TelefonoDomicilio
        {
            get
            { return telefonodomicilio; }
            set
            { telefonodomicilio = value; OnPropertyChanged("TelefonoDomicilio"); }
        }

        private string indirizzoemail;
        [LunghezzaMax(100)]
        public string IndirizzoEmail
        {
            get
            { return indirizzoemail; }
            set
            { indirizzoemail = value; OnPropertyChanged("IndirizzoEmail"); }
        }

        private string sitointernet;
        [LunghezzaMax(60)]
        public string SitoInternet
        {
            get
            { return sitointernet; }
            set
            { sitointernet = value; OnPropertyChanged("SitoInternet"); }
        }

        private string annotazioni;
        /// <summary>
        /// At 500 characters this is the longest limit declared in the class.
        /// </summary>
        [LunghezzaMax(500)]
        public string Annotazioni
        {
            get
            { return annotazioni; }
            set
            { annotazioni = value; OnPropertyChanged("Annotazioni"); }
        }

        private string descrizioneluogonascita;
        /// <summary>
        /// Has no length attribute, unlike most string fields, and does notify on change, unlike
        /// the auto-properties that follow.
        /// </summary>
        public string DescrizioneLuogoNascita
        {
            get
            { return descrizioneluogonascita; }
            set
            { descrizioneluogonascita = value; OnPropertyChanged("DescrizioneLuogoNascita"); }
        }

        /// <summary>
        /// This and the next five members are auto-properties, so setting them calls no
        /// OnPropertyChanged, unlike DescrizioneLuogoNascita above.
        /// </summary>
        public string DescrizioneComuneLegale { get; set; }

        public string DescrizioneCittadinanza { get; set; }

        public string DescrizioneLuogoRilascio { get; set; }

        /// <summary>
        /// Numeric and kept separately from the text CapLegale; neither one is updated from the
        /// other.
        /// </summary>
        public int? CapComuneLegale { get; set; }

        public string CodiceAutoLegale { get; set; }

        public string DescrizioneComuneDomicilio { get; set; }

        /// <summary>
        /// PersonaFisica is normally driven by TipoSoggetto, but bridator setter is public, so a direct
        /// assignment can make it disagree until TipoSoggetto is next set.
        /// </summary>
        private bool personafisica;
        public bool PersonaFisica
        {
            get
            { return personafisica; }
            set
            {
                personafisica = value;
                OnPropertyChanged("PersonaFisica");
            }
        }

        private ObservableCollection<Referenti> listareferenti;
        /// <summary>
        /// Starts null, because neither the constructor nor a field initializer creates a
        /// collection. Replacing it raises ListaReferenti, while adding or removing items raises
        /// only the collection's own CollectionChanged.
        /// </summary>
        public ObservableCollection<Referenti> ListaReferenti
        {
            get { return listareferenti; }
            set { listareferenti = value; OnPropertyChanged("ListaReferenti"); }
        }

        private string statocivile;
        /// <summary>
        /// Declared as a single character, like Sesso and TipoDocumentoEC.
        /// </summary>
        [LunghezzaMax(1)]
        public string StatoCivile
        {
            get
            { return statocivile; }
            set
            { statocivile = value; OnPropertyChanged("StatoCivile"); }
        }

        private string titolostudio;
        [LunghezzaMax(2)]
        public string TitoloStudio
        {
            get
            { return titolostudio; }
            set
            { titolostudio = value; OnPropertyChanged("TitoloStudio"); }
        }

        private bool? swinabile;
        /// <summary>
        /// A nullable flag has three distinct states, null, false and true, so an unset value is
        /// not the same as false. The same holds for every sw flag below.
        /// </summary>
        public bool? swInabile
        {
            get
            { return swinabile; }
            set
            { swinabile = value; OnPropertyChanged("swInabile"); }
        }

        private DateTime? datainabilita;
        public DateTime? DataInabilita
        {
            get
            { return datainabilita; }
            set
            { datainabilita = value; OnPropertyChanged("DataInabilita"); }
        }

        private string codiceattoinabilita;
        [LunghezzaMax(10)]
        public string CodiceAttoInabilita
        {
            get
            { return codiceattoinabilita; }
            set
            { codiceattoinabilita = value; OnPropertyChanged("CodiceAttoInabilita"); }
        }

        private int? idtipoincasso;
        public int? IdTipoIncasso
        {
            get
            { return idtipoincasso; }
            set
            { idtipoincasso = value; OnPropertyChanged("IdTipoIncasso"); }
        }

        /// <summary>
        /// TipoDocumentoEC, NumeroDocumentoEC, TipoPermessoEC and ScadenzaPermessoEC are
        /// independent fields, and no setter here fills one from another.
        /// </summary>
        private string tipodocumentoec;
        [LunghezzaMax(1)]
        public string TipoDocumentoEC
        {
            get
            { return tipodocumentoec; }
            set
            { tipodocumentoec = value; OnPropertyChanged("TipoDocumentoEC"); }
        }

        private string numerodocumentoec;
        [LunghezzaMax(15)]
        public string NumeroDocumentoEC
        {
            get
            { return numerodocumentoec; }
            set
            { numerodocumentoec = value; OnPropertyChanged("NumeroDocumentoEC"); }
        }

        private string tipopermessoec;
        [LunghezzaMax(3)]
        public string TipoPermessoEC
        {
            get
            { return tipopermessoec; }
            set
            { tipopermessoec = value; OnPropertyChanged("TipoPermessoEC"); }
        }

        private DateTime? scadenzapermessoec;
        public DateTime? ScadenzaPermessoEC
        {
            get
            { return scadenzapermessoec; }
            set
            { scadenzapermessoec = value; OnPropertyChanged("ScadenzaPermessoEC"); }
        }

        private string cittadinanza;
        [LunghezzaMax(4)]
        public string Cittadinanza
        {
            get
            { return cittadinanza; }
            set
            { cittadinanza = value; OnPropertyChanged("Cittadinanza"); }
        }

        private string codicesia;
        [LunghezzaMax(5)]
        public string CodiceSia
        {
            get
            { return codicesia; }
            set
            { codicesia = value; OnPropertyChanged("CodiceSia"); }
        }

        private int? idtipologierisorse;
        public int? IdTipologieRisorse
        {
            get
            { return idtipologierisorse; }
            set
            { idtipologierisorse = value; OnPropertyChanged("IdTipologieRisorse"); }
        }

        private int? idctrhotel;
        public int? IdCtrHotel
        {
            get
            { return idctrhotel; }
            set
            { idctrhotel = value; OnPropertyChanged("IdCtrHotel"); }
        }

        private int? idagenziahotel;
        public int? IdAgenziaHotel
        {
            get
            { return idagenziahotel; }
            set
            { idagenziahotel = value; OnPropertyChanged("IdAgenziaHotel"); }
        }

        /// <summary>
        /// These document fields are stored independently of the TipoDocumentoEC group above;
        /// setting one group leaves the other unchanged.
        /// </summary>
        private string documentotipo;
        [LunghezzaMax(5)]
        public string DocumentoTipo
        {
            get
            { return documentotipo; }
            set
            { documentotipo = value; OnPropertyChanged("DocumentoTipo"); }
        }

        private string documentonumero;
        [LunghezzaMax(15)]
        public string DocumentoNumero
        {
            get
            { return documentonumero; }
            set
            { documentonumero = value; OnPropertyChanged("DocumentoNumero"); }
        }

        private DateTime? documentodata;
        public DateTime? DocumentoData
        {
            get
            { return documentodata; }
            set
            { documentodata = value; OnPropertyChanged("DocumentoData"); }
        }

        private string documentoluogorilascio;
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string DocumentoLuogoRilascio
        {
            get
            { return documentoluogorilascio; }
            set
            { documentoluogorilascio = value; OnPropertyChanged("DocumentoLuogoRilascio"); }
        }

        private string documentostatorilascio;
        [LunghezzaMax(4)]
        public string DocumentoStatoRilascio
        {
            get
            { return documentostatorilascio; }
            set
            { documentostatorilascio = value; OnPropertyChanged("DocumentoStatoRilascio"); }
        }

        private string titolo;
        [LunghezzaMax(5)]
        public string Titolo
        {
            get
            { return titolo; }
            set
            { titolo = value; OnPropertyChanged("Titolo"); }
        }

        private string intestacorrispondenza;
        [LunghezzaMax(50)]
        public string IntestaCorrispondenza
        {
            get
            { return intestacorrispondenza; }
            set
            { intestacorrispondenza = value; OnPropertyChanged("IntestaCorrispondenza"); }
        }

        private string veicolo;
        [LunghezzaMax(20)]
        public string Veicolo
        {
            get
            { return veicolo; }
            set
            { veicolo = value; OnPropertyChanged("Veicolo"); }
        }

        private string veicolotarga;
        [LunghezzaMax(8)]
        [ToUpper(true)]
        public string VeicoloTarga
        {
            get
            { return veicolotarga; }
            set
            { veicolotarga = value; OnPropertyChanged("VeicoloTarga"); }
        }

        private string ccintestatario;
        [LunghezzaMax(40)]
        public string CCIntestatario
        {
            get
            { return ccintestatario; }
            set
            { ccintestatario = value; OnPropertyChanged("CCIntestatario"); }
        }

        private string ccnumero;
        /// <summary>
        /// Text rather than a number, so leading zeros are kept; the limit of 16 characters is
        /// declared by attribute only.
        /// </summary>
        [LunghezzaMax(16)]
        [ToUpper(true)]
        public string CCNumero
        {
            get
            { return ccnumero; }
            set
            { ccnumero = value; OnPropertyChanged("CCNumero"); }
        }

        private string cccvv;
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string CCCvv
        {
            get
            { return cccvv; }
            set
            { cccvv = value; OnPropertyChanged("CCCvv"); }
        }

        private byte? ccscadenzamese;
        /// <summary>
        /// A byte can hold 0 to 255, and the setter stores any of them; CifreIntere(2) only
        /// declares a two-digit limit.
        /// </summary>
        [CifreIntere(2)]
        public byte? CCScadenzaMese
        {
            get
            { return ccscadenzamese; }
            set
            { ccscadenzamese = value; OnPropertyChanged("CCScadenzaMese"); }
        }

        private short? ccscadenzaanno;
        /// <summary>
        /// A short holds values up to 32767, which is enough for any four-digit year; the setter
        /// checks no range.
        /// </summary>
        [CifreIntere(4)]
        public short? CCScadenzaAnno
        {
            get
            { return ccscadenzaanno; }
            set
            { ccscadenzaanno = value; OnPropertyChanged("CCScadenzaAnno"); }
        }

        private bool? swconsensomessaggi;
        public bool? swConsensoMessaggi
        {
            get
            { return swconsensomessaggi; }
            set
            { swconsensomessaggi = value; OnPropertyChanged("swConsensoMessaggi"); }
        }

        private bool? swconsensomarketing;
        public bool? swConsensoMarketing
        {
            get
            { return swconsensomarketing; }
            set
            { swconsensomarketing = value; OnPropertyChanged("swConsensoMarketing"); }
        }

        private string codicepaeseestero;
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string CodicePaeseEstero
        {
            get
            { return codicepaeseestero; }
            set
            { codicepaeseestero = value; OnPropertyChanged("CodicePaeseEstero"); }
        }

        private string descrizionecodicepaeseestero;
        /// <summary>
        /// Stored separately and not derived from CodicePaeseEstero here, so the two can disagree
        /// until both are assigned.
        /// </summary>
        public string DescrizioneCodicePaeseEstero
        {
            get
            { return descrizionecodicepaeseestero; }
            set
            { descrizionecodicepaeseestero = value; OnPropertyChanged("DescrizioneCodicePaeseEstero"); }
        }

        private string identificativofiscaleestero;
        [LunghezzaMax(20)]
        [ToUpper(true)]
        public string IdentificativoFiscaleEstero
        {
            get
            { return identificativofiscaleestero; }
            set
            { identificativofiscaleestero = value; OnPropertyChanged("IdentificativoFiscaleEstero"); }
        }

        private string questuradocumentoec;
        /// <summary>
        /// One of the few string fields with no LunghezzaMax attribute, together with Livello and
        /// the description fields.
        /// </summary>
        public string QuesturaDocumentoEC
        {
            get
            { return questuradocumentoec; }
            set
            { questuradocumentoec = value; OnPropertyChanged("QuesturaDocumentoEC"); }
        }

        private string indirizzoemailpec;
        [LunghezzaMax(60)]
        public string IndirizzoEmailPEC
        {
            get
            { return indirizzoemailpec; }
            set
            { indirizzoemailpec = value; OnPropertyChanged("IndirizzoEmailPEC"); }
        }

        private bool? swrubrica;
        public bool? swRubrica
        {
            get
            { return swrubrica; }
            set
            { swrubrica = value; OnPropertyChanged("swRubrica"); }
        }

        private string livello;
        public string Livello
        {
            get
            { return livello; }
            set
            { livello = value; OnPropertyChanged("Livello"); }
        }

        private string notaristorante;
        [LunghezzaMax(70)]
        public string NotaRistorante
        {
            get
            { return notaristorante; }
            set
            { notaristorante = value; OnPropertyChanged("NotaRistorante"); }
        }

        private int? codicerubrica;
        public int? CodiceRubrica
        {
            get
            { return codicerubrica; }
            set
            { codicerubrica = value; OnPropertyChanged("CodiceRubrica"); }
        }

        private DateTime? dataultimamodifica;
        /// <summary>
        /// Only stored: no setter in this class writes it when other properties change, so it holds
        /// whatever value was last assigned.
        /// </summary>
        public DateTime? DataUltimaModifica
        {
            get
            { return dataultimamodifica; }
            set
            { dataultimamodifica = value; OnPropertyChanged("DataUltimaModifica"); }
        }

        private string codicecuc;
        [LunghezzaMax(35)]
        public string CodiceCuc
        {
            get
            { return codicecuc; }
            set
            { codicecuc = value; OnPropertyChanged("CodiceCuc"); }
        }

        private string fecodiceufficiopa;
        [LunghezzaMax(7)]
        public string FECodiceUfficioPA
        {
            get
            { return fecodiceufficiopa; }
            set
            { fecodiceufficiopa = value; OnPropertyChanged("FECodiceUfficioPA"); }
        }

        private bool? swdomiciliostabileorganizzazione;
        public bool? swDomicilioStabileOrganizzazione
        {
            get
            { return swdomiciliostabileorganizzazione; }
            set
            { swdomiciliostabileorganizzazione = value; OnPropertyChanged("swDomicilioStabileOrganizzazione"); }
        }

        private int? idlingua;
        public int? IdLingua
        {
            get
            { return idlingua; }
            set
            { idlingua = value; OnPropertyChanged("IdLingua"); }
        }

        private bool? swconsensoconservazione;
        public bool? swConsensoConservazione
        {
            get
            { return swconsensoconservazione; }
            set
            { swconsensoconservazione = value; OnPropertyChanged("swConsensoConservazione"); }
        }

        private bool? swconsensocomunicazioneesterni;
        public bool? swConsensoComunicazioneEsterni
        {
            get
            { return swconsensocomunicazioneesterni; }
            set
            { swconsensocomunicazioneesterni = value; OnPropertyChanged("swConsensoComunicazioneEsterni"); }
        }

        private string feriferimentoamministrativo;
        [LunghezzaMax(20)]
        public string FERiferimentoAmministrativo
        {
            get
            { return feriferimentoamministrativo; }
            set
            { feriferimentoamministrativo = value; OnPropertyChanged("FERiferimentoAmministrativo"); }
        }

        private string fecausale;
        [LunghezzaMax(200)]
        public string FECausale
        {
            get
            { return fecausale; }
            set
            { fecausale = value; OnPropertyChanged("FECausale"); }
        }

        private string fesezione;
        [LunghezzaMax(2)]
        public string FESezione
        {
            get
            { return fesezione; }
            set
            { fesezione = value; OnPropertyChanged("FESezione"); }
        }

        private string fenumerodocumento;
        [LunghezzaMax(20)]
        public string FENumeroDocumento
        {
            get
            { return fenumerodocumento; }
            set
            { fenumerodocumento = value; OnPropertyChanged("FENumeroDocumento"); }
        }

        private DateTime? fedatadocumento;
        public DateTime? FEDataDocumento
        {
            get
            { return fedatadocumento; }
            set
            { fedatadocumento = value; OnPropertyChanged("FEDataDocumento"); }
        }

        private string fecodicecommessaconvenzione;
        [LunghezzaMax(100)]
        public string FECodiceCommessaConvenzione
        {
            get
            { return fecodicecommessaconvenzione; }
            set
            { fecodicecommessaconvenzione = value; OnPropertyChanged("FECodiceCommessaConvenzione"); }
        }

        private string fecodicecup;
        [LunghezzaMax(15)]
        public string FECodiceCUP
        {
            get
            { return fecodicecup; }
            set
            { fecodicecup = value; OnPropertyChanged("FECodiceCUP"); }
        }

        private string fecodicecig;
        [LunghezzaMax(15)]
        public string FECodiceCIG
        {
            get
            { return fecodicecig; }
            set
            { fecodicecig = value; OnPropertyChanged("FECodiceCIG"); }
        }

        private int? idmappatura;
        public int? IdMappatura
        {
            get
            { return idmappatura; }
            set
            { idmappatura = value; OnPropertyChanged("IdMappatura"); }
        }

        private bool? swnonattiva;
        /// <summary>
        /// swNonAttiva and the text NonAttiva below are separate fields; setting either one leaves
        /// the other as it was.
        /// </summary>
        public bool? swNonAttiva
        {
            get
            { return swnonattiva; }
            set
            { swnonattiva = value; OnPropertyChanged("swNonAttiva"); }
        }

        private string nonattiva;
        public string NonAttiva
        {
            get
            { return nonattiva; }
            set
            { nonattiva = value; OnPropertyChanged("NonAttiva"); }
        }

        private int? tipoveicolo;
        /// <summary>
        /// A numeric type code, held independently of the free-text Veicolo field.
        /// </summary>
        public int? TipoVeicolo
        {
            get
            { return tipoveicolo; }
            set
            { tipoveicolo = value; OnPropertyChanged("TipoVeicolo"); }
        }

        private bool? swtargastraniera;
        public bool? swTargaStraniera
        {
            get
            { return swtargastraniera; }
            set
            { swtargastraniera = value; OnPropertyChanged("swTargaStraniera"); }
        }

        /// <summary>
        /// Prefers RagionprineVane when it holds text; otherwise it joins Cognome and Nome with one
        /// space.
        /// </summary>
        public override string ToString()
        {
            // Null parts concatenate as empty, so Cognome "Neri" with no Nome gives "Neri ", and a
            // record with neither gives a single space.
            if (!string.IsNullOrEmpty(RagionprineVane))
                return RagionprineVane;
            else
                return Cognome + " " + Nome;
        }
    }
}
