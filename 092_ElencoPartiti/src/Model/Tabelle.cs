/*
 * Holds plain data records with no logic beyond storing values. Strutturericettive, Clifor,
 * DettaglioPartenze, AeroPorti and Voli inherit ZENRELORModel. In those classes each setter first
 * writes its backing field and then passes the property's own name to the inherited
 * OnPropertyChanged. DatoPartenze, DatoPartiti, DatoAddebiti, DatoAddebitiConti and DatoVoli are
 * bare property bags that report nothing when a value changes. The first three of these repeat the
 * same core columns (Camera, Ospite, Agenzia, ProgressivoPrenotazione, IdClifor, IdStruttura,
 * DescrizioneStruttura), but nothing in this file copies values between them. No call order is
 * required: an object is usable as soon as it is constructed, and unset members keep their type
 * defaults.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;




namespace ElencoPartiti.Model
{
    /// <summary>
    /// Record of eleven values, each exposed through a setter that notifies by name. Id,
    /// CodiceAzienda and CodiceAttivita are non-nullable ints, so they read 0 until assigned.
    /// IdAzienda and IdAttivita are nullable, so for those two "not set" (null) stays distinct from
    /// 0.
    /// </summary>
    public class Strutturericettive : ZENRELORModel
    {
        /// <summary>
        /// Private backing fields, one per public property below; the getters return them directly,
        /// and no other member in the class touches them.
        /// </summary>
        int id;
        string descrizione;
        string tipoesercizio;
        string categoria;
        /// <summary>
        /// Stored as short?, so only -32768 to 32767 fits. Filling it from an int needs an explicit
        /// cast, which in an unchecked context wraps silently: (short)40000 becomes -25536.
        /// </summary>
        short? idazienda;
        int? idattivita;
        string comunesede;
        int codiceazienda;
        int codiceattivita;
        string provinciasede;
        string codiceinvioistat;
        /// <summary>
        /// Every property in this class follows the same two-step pattern: store the value, then
        /// notify. The string passed to OnPropertyChanged must stay identical to the property name,
        /// because the name is the only thing reported.
        /// </summary>
        public Int32 Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // No comparison with the old value is made, so assigning the same Id twice still
                // produces two notifications.
                OnPropertyChanged("Id");
            }
        }
        public String Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public String TipoEsercizio
        {
            get
            {
                return tipoesercizio;
            }
            set
            {
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }
        public String Categoria
        {
            get
            {
                return categoria;
            }
            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }
        /// <summary>
        /// Nullable short, while CodiceAzienda below is a plain int. The two are independent
        /// fields, and setting one never updates the other.
        /// </summary>
        public Int16? IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }
        public Int32? IdAttivita
        {
            get
            {
                return idattivita;
            }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }
        public String ComuneSede
        {
            get
            {
                return comunesede;
            }
            set
            {
                comunesede = value;
                OnPropertyChanged("ComuneSede");
            }
        }
        /// <summary>
        /// Defaults to 0 when never assigned, and a stored 0 cannot be told apart from an
        /// unassigned one.
        /// </summary>
        public Int32 CodiceAzienda
        {
            get
            {
                return codiceazienda;
            }
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }
        public Int32 CodiceAttivita
        {
            get
            {
                return codiceattivita;
            }
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }
        public String ProvinciaSede
        {
            get
            {
                return provinciasede;
            }
            set
            {
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }
        /// <summary>
        /// Plain string with no format or length check here; null and empty are both accepted.
        /// </summary>
        public String CodiceInvioIstat
        {
            get
            {
                return codiceinvioistat;
            }
            set
            {
                codiceinvioistat = value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }
    }
    /// <summary>
    /// Plain row for the departures list, with no change notification; screens bound to it will not
    /// see later edits to bridator properties unless the list itself is refreshed.
    /// </summary>
    public class DatoPartenze
    {
        /// <summary>
        /// These fifteen fields back the first fifteen properties through expression-bodied
        /// accessors. The properties from PackageNumber onward are auto-properties with
        /// compiler-generated storage. Both styles behave the same: a bare read or write, with no
        /// check.
        /// </summary>
        string camera;
        int idcamera;
        int idprenotazione;
        string ospite;
        string residenzaospite;
        /// <summary>
        /// Both dates are nullable here, so a missing arrival or departure stays null. In
        /// DatoPartiti and DatoAddebiti the same dates are non-nullable DateTime.
        /// </summary>
        DateTime? dataarrivo;
        DateTime? datapartenza;
        int partenti;
        int ospiti;
        int quantita;
        string agenzia;
        int progressivoprenotazione;
        bool? swpresente;
        bool? swnuovoarrivo;
        int? idclifor;

        public String Camera { get => camera; set => camera = value; }
        public Int32 IdCamera { get => idcamera; set => idcamera = value; }
        public Int32 IdPrenotazione { get => idprenotazione; set => idprenotazione = value; }
        public String Ospite { get => ospite; set => ospite = value; }
        public String ResidenzaOspite { get => residenzaospite; set => residenzaospite = value; }
        public DateTime? DataArrivo { get => dataarrivo; set => dataarrivo = value; }
        public DateTime? DataPartenza { get => datapartenza; set => datapartenza = value; }
        /// <summary>
        /// Partenti, Ospiti and Quantita are separate ints that default to 0. Nothing in this class
        /// checks that one is less than or equal to another.
        /// </summary>
        public Int32 Partenti { get => partenti; set => partenti = value; }
        public Int32 Ospiti { get => ospiti; set => ospiti = value; }
        public Int32 Quantita { get => quantita; set => quantita = value; }
        public String Agenzia { get => agenzia; set => agenzia = value; }
        public Int32 ProgressivoPrenotazione { get => progressivoprenotazione; set => progressivoprenotazione = value; }
        /// <summary>
        /// Nullable bools have three states. A test written as swPresente == true treats null the
        /// same as false, while swPresente.Value throws InvalidOperationException when the value is
        /// null.
        /// </summary>
        public bool? swPresente { get => swpresente; set => swpresente = value; }
        public bool? swNuovoArrivo { get => swnuovoarrivo; set => swnuovoarrivo = value; }
        public int? IdClifor { get => idclifor; set => idclifor = value; }
        public string PackageNumber { get; set; }
        public string Voucher { get; set; }
        /// <summary>
        /// OraPartenza and OraPartenzaStampa are stored independently. Setting OraPartenza to 14:30
        /// leaves OraPartenzaStampa unchanged, so any text meant to match it must be assigned
        /// separately.
        /// </summary>
        public TimeSpan? OraPartenza { get; set; }
        public string OraPartenzaStampa { get; set; }
        public int IdStruttura { get; set; }
        public string DescrizioneStruttura { get; set; }
        /// <summary>
        /// Camere is an int count stored apart from the Camera string. No member here derives
        /// either one from the other.
        /// </summary>
        public int Camere { get; set; }
        public string Volo { get; set; }
    }
    /// <summary>
    /// Flat row with no change notification. DataArrivo and DataPartenza are non-nullable, so an
    /// unassigned date reads as DateTime.MinValue. When filling them from DatoPartenze's nullable
    /// dates, .Value throws on null, while GetValueOrDefault() yields DateTime.MinValue instead.
    /// </summary>
    public class DatoPartiti
    {
        string camera;
        string ospite;
        DateTime dataarrivo;
        DateTime datapartenza;
        string agenzia;
        int progressivoprenotazione;
        int? idclifor;

        /// <summary>
        /// Same seven backed fields and names as in DatoAddebiti, so the two types carry matching
        /// core columns; IdStruttura and DescrizioneStruttura follow as auto-properties in both.
        /// </summary>
        public string Camera { get => camera; set => camera = value; }
        public string Ospite { get => ospite; set => ospite = value; }
        public DateTime DataArrivo { get => dataarrivo; set => dataarrivo = value; }
        public DateTime DataPartenza { get => datapartenza; set => datapartenza = value; }
        public string Agenzia { get => agenzia; set => agenzia = value; }
        public int ProgressivoPrenotazione { get => progressivoprenotazione; set => progressivoprenotazione = value; }
        public int? IdClifor { get => idclifor; set => idclifor = value; }
        public int IdStruttura { get; set; }
        public string DescrizioneStruttura { get; set; }
        /// <summary>
        /// Nullable and present only in this class among the three row types that share the core
        /// columns; null stays distinct from 0.
        /// </summary>
        public int? Raggruppamento { get; set; }
    }
    /// <summary>
    /// Flat row carrying the same core columns as DatoPartiti plus three nullable amounts and a
    /// component key. It has no notification, so bound views see later edits only when the row is
    /// supplied again.
    /// </summary>
    public class DatoAddebiti
    {
        string camera;
        string ospite;
        DateTime dataarrivo;
        DateTime datapartenza;
        string agenzia;
        int progressivoprenotazione;
        int? idclifor;

        public string Camera { get => camera; set => camera = value; }
        public string Ospite { get => ospite; set => ospite = value; }
        /// <summary>
        /// Non-nullable dates default to DateTime.MinValue, exactly as in DatoPartiti.
        /// </summary>
        public DateTime DataArrivo { get => dataarrivo; set => dataarrivo = value; }
        public DateTime DataPartenza { get => datapartenza; set => datapartenza = value; }
        public string Agenzia { get => agenzia; set => agenzia = value; }
        public int ProgressivoPrenotazione { get => progressivoprenotazione; set => progressivoprenotazione = value; }
        public int? IdClifor { get => idclifor; set => idclifor = value; }

        public int IdStruttura { get; set; }
        public string DescrizioneStruttura { get; set; }
        /// <summary>
        /// The three amounts are nullable decimals, and C# lifted arithmetic turns any null operand
        /// into a null result. Soggiorno 100 + Extra null gives null rather than 100. A total
        /// therefore needs (Soggiorno ?? 0m) + (Extra ?? 0m) to produce 100.
        /// </summary>
        public decimal? Soggiorno { get; set; }
        public decimal? Extra { get; set; }
        public decimal? TassaSoggiorno { get; set; }
        /// <summary>
        /// Non-nullable int, so an unassigned row carries 0. This is the only member DatoAddebiti
        /// and DatoAddebitiConti have in common.
        /// </summary>
        public int IdPrenotazioniComponenti { get; set; }
    }
    /// <summary>
    /// Flat record of one amount line keyed by IdPrenotazioniComponenti. Importo is a non-nullable
    /// decimal that reads 0 until set, while Documento, Nota and Tipo may be null.
    /// </summary>
    public class DatoAddebitiConti
    {
        public int IdPrenotazioniComponenti { get; set; }
        /// <summary>
        /// Plain decimal with no sign or scale rule enforced, so negative values and any number of
        /// decimal places are accepted.
        /// </summary>
        public decimal Importo { get; set; }
        public string Documento { get; set; }
        public string Nota { get; set; }
        public int IdCassa { get; set; }
        public string Tipo { get; set; }
    }
    /// <summary>
    /// Flat record whose times are strings, unlike the TimeSpan times on Voli. Comparing or sorting
    /// these strings is ordinal, not chronological: "9:00" sorts after "10:00" because '9' follows
    /// '1'.
    /// </summary>
    public class DatoVoli
    {
        public string Codice { get; set; }
        public string OraInizio { get; set; }
        public string OraFine { get; set; }
        public string Camera { get; set; }
        /// <summary>
        /// Ordine, Riga and Colonna are ints that default to 0. Nothing here prevents two records
        /// from sharing the same Riga and Colonna.
        /// </summary>
        public int Ordine { get; set; }
        public int NumeroOspiti { get; set; }
        public int Riga { get; set; }
        public int Colonna { get; set; }
        /// <summary>
        /// Free text with no format check; null when never assigned.
        /// </summary>
        public string Colore { get; set; }
    }
    /// <summary>
    /// [Serializable] only marks the type for serializers that honour the attribute. Such
    /// serializers also require ZENRELORModel to be serializable for the inherited part of the
    /// object.
    /// </summary>
    [Serializable]
    public class Clifor : ZENRELORModel
    {
        /// <summary>
        /// Id, IdAnagrafica and Codice are the only non-nullable ints here and read 0 until set.
        /// Every other numeric, date and flag member in this class is nullable.
        /// </summary>
        Int32 id;
        Int32 idanagrafica;
        String ragionprinevane;
        Int32 codice;
        String condizionepagamento;
        String iban;
        String bic;
        String tipologiarid;
        String zona;
        /// <summary>
        /// Int16? limits IdSettoreAttivita to -32768 to 32767, so assigning it from a wider int
        /// needs a cast.
        /// </summary>
        Int16? idsettoreattivita;
        String esenzioneiva;
        DateTime? inizioesenzioneiva;
        DateTime? fineesenzioneiva;
        String numeroesenzioneiva;
        DateTime? dataesenzioneiva;
        String protocolloesenzioneiva;
        Int32? idsottocontocosto;
        Int32? idsottocontoricavo;
        String tipoblacklist;
        String controllosaldo;
        String tipoinsoluto;
        Decimal? totaleinsoluti;
        /// <summary>
        /// Byte? keeps numeroinsoluti and numerocopiefatture within 0 to 255. An unchecked cast
        /// wraps, so (byte)256 stores 0.
        /// </summary>
        Byte? numeroinsoluti;
        Int32? idclientecontabilizzazionefatture;
        Int32? idclientefatturagirotre;
        String gestionefido;
        Decimal? importofido;
        Int32? idlistinovendita;
        Decimal? scontofisso;
        Int32? idtipoporto;
        Int32? idtipospedizione;
        Boolean? swcalcolospesefattura;
        Boolean? swraggruppamentoddt;
        Boolean? swraggruppamentoordini;
        Boolean? swraggruppamentoeffetti;
        Boolean? swraggruppamentodestinazioni;
        Boolean? swindirizzoribaresidenza;
        Byte? numerocopiefatture;
        String avvisoemissionedocumenti;
        Int32? fitonumeroautorizzazione;
        DateTime? fitodataautorizzazione;
        String fitoenteautorizzazione;
        String fitodestinazione;
        Byte? fitotipoacquirente;
        String accisestatoprovenienzadestinazione;
        Int32? accisetipooperatore;
        String accisecodice;
        Int32? htltipocliente;
        Int32? htltiporapporto;
        Int32? htlswdocumentorf;
        Int32? htlidctrhotel;
        Decimal? htlcommissione;
        Decimal? htlcommissionequotafissa;
        String htlcodiceiva;
        String htlcoloretableau;
        Boolean? htlswtassasoggiorno;
        Int32? htlcanale;
        Int32? htlmercato;


        /// <summary>
        /// Same pattern as the other notifying classes: write the field, then pass the exact
        /// property name to OnPropertyChanged on every assignment, even when the value is
        /// unchanged.
        /// </summary>
        public Int32 Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public Int32 IdAnagrafica
        {
            get
            {
                return idanagrafica;
            }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        /// <summary>
        /// The property name and the notification string are spelled identically. Renaming the
        /// property without changing the string would make notifications carry a name no property
        /// has.
        /// </summary>
        public String RagionprineVane
        {
            get
            {
                return ragionprinevane;
            }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        public Int32 Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public String CondizionePagamento
        {
            get
            {
                return condizionepagamento;
            }
            set
            {
                condizionepagamento = value;
                OnPropertyChanged("CondizionePagamento");
            }
        }
        public String Iban
        {
            get
            {
                return iban;
            }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }
        public String Bic
        {
            get
            {
                return bic;
            }
            set
            {
                bic = value;
                OnPropertyChanged("Bic");
            }
        }
        public String TipologiaRid
        {
            get
            {
                return tipologiarid;
            }
            set
            {
                tipologiarid = value;
                OnPropertyChanged("TipologiaRid");
            }
        }
        public String Zona
        {
            get
            {
                return zona;
            }
            set
            {
                zona = value;
                OnPropertyChanged("Zona");
            }
        }
        public Int16? IdSettoreAttivita
        {
            get
            {
                return idsettoreattivita;
            }
            set
            {
                idsettoreattivita = value;
                OnPropertyChanged("IdSettoreAttivita");
            }
        }
        public String EsenzioneIva
        {
            get
            {
                return esenzioneiva;
            }
            set
            {
                esenzioneiva = value;
                OnPropertyChanged("EsenzioneIva");
            }
        }
        /// <summary>
        /// InizioEsenzioneIva and FineEsenzioneIva are independent nullable dates. Nothing here
        /// checks that the start falls on or before the end.
        /// </summary>
        public DateTime? InizioEsenzioneIva
        {
            get
            {
                return inizioesenzioneiva;
            }
            set
            {
                inizioesenzioneiva = value;
                OnPropertyChanged("InizioEsenzioneIva");
            }
        }
        public DateTime? FineEsenzioneIva
        {
            get
            {
                return fineesenzioneiva;
            }
            set
            {
                fineesenzioneiva = value;
                OnPropertyChanged("FineEsenzioneIva");
            }
        }
        public String NumeroEsenzioneIva
        {
            get
            {
                return numeroesenzioneiva;
            }
            set
            {
                numeroesenzioneiva = value;
                OnPropertyChanged("NumeroEsenzioneIva");
            }
        }
        public DateTime? DataEsenzioneIva
        {
            get
            {
                return dataesenzioneiva;
            }
            set
            {
                dataesenzioneiva = value;
                OnPropertyChanged("DataEsenzioneIva");
            }
        }
        public String ProtocolloEsenzioneIva
        {
            get
            {
                return protocolloesenzioneiva;
            }
            set
            {
                protocolloesenzioneiva = value;
                OnPropertyChanged("ProtocolloEsenzioneIva");
            }
        }
        public Int32? IdSottocontoCosto
        {
            get
            {
                return idsottocontocosto;
            }
            set
            {
                idsottocontocosto = value;
                OnPropertyChanged("IdSottocontoCosto");
            }
        }
        public Int32? IdSottocontoRicavo
        {
            get
            {
                return idsottocontoricavo;
            }
            set
            {
                idsottocontoricavo = value;
                OnPropertyChanged("IdSottocontoRicavo");
            }
        }
        public String TipoBlackList
        {
            get
            {
                return tipoblacklist;
            }
            set
            {
                tipoblacklist = value;
                OnPropertyChanged("TipoBlackList");
            }
        }
        public String ControlloSaldo
        {
            get
            {
                return controllosaldo;
            }
            set
            {
                controllosaldo = value;
                OnPropertyChanged("ControlloSaldo");
            }
        }
        public String TipoInsoluto
        {
            get
            {
                return tipoinsoluto;
            }
            set
            {
                tipoinsoluto = value;
                OnPropertyChanged("TipoInsoluto");
            }
        }
        public Decimal? TotaleInsoluti
        {
            get
            {
                return totaleinsoluti;
            }
            set
            {
                totaleinsoluti = value;
                OnPropertyChanged("TotaleInsoluti");
            }
        }
        public Byte? Numeroinsoluti
        {
            get
            {
                return numeroinsoluti;
            }
            set
            {
                numeroinsoluti = value;
                OnPropertyChanged("Numeroinsoluti");
            }
        }
        public Int32? IdClienteContabilizzazioneFatture
        {
            get
            {
                return idclientecontabilizzazionefatture;
            }
            set
            {
                idclientecontabilizzazionefatture = value;
                OnPropertyChanged("IdClienteContabilizzazioneFatture");
            }
        }
        public Int32? IdClienteFatturaGiroTre
        {
            get
            {
                return idclientefatturagirotre;
            }
            set
            {
                idclientefatturagirotre = value;
                OnPropertyChanged("IdClienteFatturaGiroTre");
            }
        }
        public String GestioneFido
        {
            get
            {
                return gestionefido;
            }
            set
            {
                gestionefido = value;
                OnPropertyChanged("GestioneFido");
            }
        }
        /// <summary>
        /// Nullable decimal, so null and 0 stay distinct. In lifted arithmetic, null plus any
        /// amount yields null.
        /// </summary>
        public Decimal? ImportoFido
        {
            get
            {
                return importofido;
            }
            set
            {
                importofido = value;
                OnPropertyChanged("ImportoFido");
            }
        }
        public Int32? IdListinoVendita
        {
            get
            {
                return idlistinovendita;
            }
            set
            {
                idlistinovendita = value;
                OnPropertyChanged("IdListinoVendita");
            }
        }
        public Decimal? ScontoFisso
        {
            get
            {
                return scontofisso;
            }
            set
            {
                scontofisso = value;
                OnPropertyChanged("ScontoFisso");
            }
        }
        public Int32? IdTipoPorto
        {
            get
            {
                return idtipoporto;
            }
            set
            {
                idtipoporto = value;
                OnPropertyChanged("IdTipoPorto");
            }
        }
        public Int32? IdTipoSpedizione
        {
            get
            {
                return idtipospedizione;
            }
            set
            {
                idtipospedizione = value;
                OnPropertyChanged("IdTipoSpedizione");
            }
        }
        /// <summary>
        /// The sw-prefixed Boolean? properties are tri-state. Code testing them with == true treats
        /// null and false alike, while == false is true only for an explicit false.
        /// </summary>
        public Boolean? swCalcoloSpeseFattura
        {
            get
            {
                return swcalcolospesefattura;
            }
            set
            {
                swcalcolospesefattura = value;
                OnPropertyChanged("swCalcoloSpeseFattura");
            }
        }
        public Boolean? swRaggruppamentoDDT
        {
            get
            {
                return swraggruppamentoddt;
            }
            set
            {
                swraggruppamentoddt = value;
                OnPropertyChanged("swRaggruppamentoDDT");
            }
        }
        public Boolean? swRaggruppamentoOrdini
        {
            get
            {
                return swraggruppamentoordini;
            }
            set
            {
                swraggruppamentoordini = value;
                OnPropertyChanged("swRaggruppamentoOrdini");
            }
        }
        public Boolean? swRaggruppamentoEffetti
        {
            get
            {
                return swraggruppamentoeffetti;
            }
            set
            {
                swraggruppamentoeffetti = value;
                OnPropertyChanged("swRaggruppamentoEffetti");
            }
        }
        public Boolean? swRaggruppamentoDestinazioni
        {
            get
            {
                return swraggruppamentodestinazioni;
            }
            set
            {
                swraggruppamentodestinazioni = value;
                OnPropertyChanged("swRaggruppamentoDestinazioni");
            }
        }
        public Boolean? swIndirizzoRibaResidenza
        {
            get
            {
                return swindirizzoribaresidenza;
            }
            set
            {
                swindirizzoribaresidenza = value;
                OnPropertyChanged("swIndirizzoRibaResidenza");
            }
        }
        /// <summary>
        /// Byte? again, so at most 255 copies fit; null stays distinct from 0.
        /// </summary>
        public Byte? NumeroCopieFatture
        {
            get
            {
                return numerocopiefatture;
            }
            set
            {
                numerocopiefatture = value;
                OnPropertyChanged("NumeroCopieFatture");
            }
        }
        public String AvvisoEmissioneDocumenti
        {
            get
            {
                return avvisoemissionedocumenti;
            }
            set
            {
                avvisoemissionedocumenti = value;
                OnPropertyChanged("AvvisoEmissioneDocumenti");
            }
        }
        public Int32? fitoNumeroAutorizzazione
        {
            get
            {
                return fitonumeroautorizzazione;
            }
            set
            {
                fitonumeroautorizzazione = value;
                OnPropertyChanged("fitoNumeroAutorizzazione");
            }
        }
        public DateTime? fitoDataAutorizzazione
        {
            get
            {
                return fitodataautorizzazione;
            }
            set
            {
                fitodataautorizzazione = value;
                OnPropertyChanged("fitoDataAutorizzazione");
            }
        }
        public String fitoEnteAutorizzazione
        {
            get
            {
                return fitoenteautorizzazione;
            }
            set
            {
                fitoenteautorizzazione = value;
                OnPropertyChanged("fitoEnteAutorizzazione");
            }
        }
        public String fitoDestinazione
        {
            get
            {
                return fitodestinazione;
            }
            set
            {
                fitodestinazione = value;
                OnPropertyChanged("fitoDestinazione");
            }
        }
        public Byte? fitoTipoAcquirente
        {
            get
            {
                return fitotipoacquirente;
            }
            set
            {
                fitotipoacquirente = value;
                OnPropertyChanged("fitoTipoAcquirente");
            }
        }
        public String acciseStatoProvenienzaDestinazione
        {
            get
            {
                return accisestatoprovenienzadestinazione;
            }
            set
            {
                accisestatoprovenienzadestinazione = value;
                OnPropertyChanged("acciseStatoProvenienzaDestinazione");
            }
        }
        public Int32? acciseTipoOperatore
        {
            get
            {
                return accisetipooperatore;
            }
            set
            {
                accisetipooperatore = value;
                OnPropertyChanged("acciseTipoOperatore");
            }
        }
        public String acciseCodice
        {
            get
            {
                return accisecodice;
            }
            set
            {
                accisecodice = value;
                OnPropertyChanged("acciseCodice");
            }
        }
        public Int32? htlTipoCliente
        {
            get
            {
                return htltipocliente;
            }
            set
            {
                htltipocliente = value;
                OnPropertyChanged("htlTipoCliente");
            }
        }
        public Int32? htlTipoRapporto
        {
            get
            {
                return htltiporapporto;
            }
            set
            {
                htltiporapporto = value;
                OnPropertyChanged("htlTipoRapporto");
            }
        }
        /// <summary>
        /// Despite the sw in its name, this member is Int32?, not Boolean? as htlswTassaSoggiorno
        /// is. Readers must compare it as a number.
        /// </summary>
        public Int32? htlswDocumentoRF
        {
            get
            {
                return htlswdocumentorf;
            }
            set
            {
                htlswdocumentorf = value;
                OnPropertyChanged("htlswDocumentoRF");
            }
        }
        public Int32? htlIdCtrHotel
        {
            get
            {
                return htlidctrhotel;
            }
            set
            {
                htlidctrhotel = value;
                OnPropertyChanged("htlIdCtrHotel");
            }
        }
        public Decimal? htlCommissione
        {
            get
            {
                return htlcommissione;
            }
            set
            {
                htlcommissione = value;
                OnPropertyChanged("htlCommissione");
            }
        }
        /// <summary>
        /// htlCommissione and htlCommissioneQuotaFissa are stored separately. No member here
        /// combines them or requires that only one is set.
        /// </summary>
        public Decimal? htlCommissioneQuotaFissa
        {
            get
            {
                return htlcommissionequotafissa;
            }
            set
            {
                htlcommissionequotafissa = value;
                OnPropertyChanged("htlCommissioneQuotaFissa");
            }
        }
        public String htlCodiceIva
        {
            get
            {
                return htlcodiceiva;
            }
            set
            {
                htlcodiceiva = value;
                OnPropertyChanged("htlCodiceIva");
            }
        }
        public String htlColoreTableau
        {
            get
            {
                return htlcoloretableau;
            }
            set
            {
                htlcoloretableau = value;
                OnPropertyChanged("htlColoreTableau");
            }
        }
        public Boolean? htlswTassaSoggiorno
        {
            get
            {
                return htlswtassasoggiorno;
            }
            set
            {
                htlswtassasoggiorno = value;
                OnPropertyChanged("htlswTassaSoggiorno");
            }
        }
        public Int32? htlCanale
        {
            get
            {
                return htlcanale;
            }
            set
            {
                htlcanale = value;
                OnPropertyChanged("htlCanale");
            }
        }
        public Int32? htlMercato
        {
            get
            {
                return htlmercato;
            }
            set
            {
                htlmercato = value;
                OnPropertyChanged("htlMercato");
            }
        }
    }
    /// <summary>
    /// Four properties notify on change through OnPropertyChanged, following the pattern used in
    /// Strutturericettive.
    /// </summary>
    public class DettaglioPartenze : ZENRELORModel
    {
        int idprenotazione;
        string camera;
        int quantita;
        int ospiti;

        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set { idprenotazione = value; OnPropertyChanged("IdPrenotazione"); }
        }

        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }

        public int Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        public int Ospiti
        {
            get { return ospiti; }
            set { ospiti = value; OnPropertyChanged("Ospiti"); }
        }

        /// <summary>
        /// Auto-property with no OnPropertyChanged call, unlike the four above. Changes to swdacanc
        /// are stored but never reported, so a view watching for notifications will not refresh on
        /// it.
        /// </summary>
        public bool swdacanc { get; set; }
    }
    /// <summary>
    /// Three-field record with notifying setters. Id is a non-nullable int and reads 0 until
    /// assigned.
    /// </summary>
    public class AeroPorti : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
    /// <summary>
    /// Eight notifying properties. Only the last five carry an OrdineClasse value; Id, Codice and
    /// Descrizione have none.
    /// </summary>
    public class Voli : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;
        string tipo;
        /// <summary>
        /// Non-nullable int, so a record without an assigned airport reads 0. Nothing here checks
        /// that the value matches any AeroPorti.Id.
        /// </summary>
        int idaeroporto;
        /// <summary>
        /// The three times are non-nullable TimeSpan, so an unassigned time reads TimeSpan.Zero and
        /// cannot be told apart from 00:00. TimeSpan also accepts negative values and values over
        /// 24 hours, and nothing here restricts that.
        /// </summary>
        TimeSpan coachorainizio;
        TimeSpan coachorafine;
        TimeSpan taxiora;

        /// <summary>
        /// No OrdineClasse attribute on Id, Codice or Descrizione, so these three fall outside the
        /// 0-to-4 sequence declared below.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// The OrdineClasse values set an order from 0 to 4 across Tipo, IdAeroporto and the three
        /// times; a property added to this sequence needs bridator own unique value to keep that order.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        [OrdineClasse(Valore = 1)]
        public int IdAeroporto
        {
            get { return idaeroporto; }
            set { idaeroporto = value; OnPropertyChanged("IdAeroporto"); }
        }

        [OrdineClasse(Valore = 2)]
        public TimeSpan CoachOraInizio
        {
            get { return coachorainizio; }
            set { coachorainizio = value; OnPropertyChanged("CoachOraInizio"); }
        }

        [OrdineClasse(Valore = 3)]
        public TimeSpan CoachOraFine
        {
            get { return coachorafine; }
            set { coachorafine = value; OnPropertyChanged("CoachOraFine"); }
        }

        [OrdineClasse(Valore = 4)]
        public TimeSpan TaxiOra
        {
            get { return taxiora; }
            set { taxiora = value; OnPropertyChanged("TaxiOra"); }
        }
    }
}
