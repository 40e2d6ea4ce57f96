using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace Dmag.Model
{
    /// <summary>
    /// Registered office and contact fields shared by companies and employment relationship
    /// variants.
    /// </summary>
    public class AnagraficaComune : ZENRELORModel
    {

        /// <summary> Codice cap della sede legale. </summary>
        public string CAP { get; set; }
        /// <summary> Tipo  di indirizzo della sede legale. </summary>
        public int? TipologiaIndirizzoLegale { get; set; }
        /// <summary> Indirizzo della sede legale. </summary>
        public string IndirizzoLegale { get; set; }
        /// <summary> Numero civico del domicilio fiscale. </summary>
        public string NumeroCivicoLegale { get; set; }
        /// <summary> Comune valido della sede legale. </summary>
        public string ComuneLegale { get; set; }
        /// <summary> Cap valido della sede legale. </summary>
        public string CapLegale { get; set; }
        /// <summary> Numero di telefono numero 1. </summary>
        public string NumeroTelefono1 { get; set; }
        /// <summary> Indirizzo di posta elettronica. </summary>
        public string IndirizzoEmail { get; set; }

    }
    /// <summary>
    /// A company record. It inherits the registered office and contact fields from AnagraficaComune
    /// and holds bridator agency positions in AziendeEnti.
    /// </summary>
    public class Aziende : AnagraficaComune
    {
        /// <summary> Campo identificativo gestito sempre dal sw stesso. </summary>
        public int Id { get; set; }
        /// <summary> Codice azienda. </summary>
        public Int16 Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public DateTime? DataNascita { get; set; }
        public string LuogoNascita { get; set; }
        public string Sesso { get; set; }
        public string CodiceFiscale { get; set; }

        /// <summary> Collegamento allo studio del professionista, se compilata l'anagrafica valiliera il
        /// compilatore inserira i dati in automatico, è definita nel cheklist autorizzazioni la possibiltà di 
        /// modificare l'anagrafica dello studio in questione. </summary>
        public int? IdStudio { get; set; }
        /// <summary> Codice istat del comune più il codice istat della regione. </summary>
        public string ISTAT { get; set; }
        /// <summary> Attivita dell'azienda, se compilata va <see cref="Libreria.CodificaAttivitaNaspi">Istat</see>
        /// inserito automaticamente dal sw ma è modificabile. </summary>
        /// <remarks> Vedi  <see href="https://www.istat.it/it/archivio/17888">qui</see> </remarks>
        public string TipoSoggetto { get; set; }
        /// <summary>
        /// Plain List with no change notification, unlike the ObservableCollection used elsewhere,
        /// so adding or removing a position does not update a bound list by itself.
        /// </summary>
        public List<Aziendeenti> AziendeEnti { get; set; }
    }
    /// <summary>
    /// Position of a company with an agency. Every setter raises OnPropertyChanged with the
    /// property name written as a literal, so renaming a property means changing that string by
    /// hand or bound views stop updating.
    /// </summary>
    public class Aziendeenti : DMAGAziendeEnti
    {
        private int id;
        /// <summary>
        /// identificativo gestito solo dal sw per collegare anagrafe con posizioni pec
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private int tipoente;
        /// <summary>
        /// identifica l'ente/rapp.fiscale al quale le cedole vanno inviati, sarà del tutto similare al rapporto di UNIEMENS
        /// </summary>
        public int TipoEnte { get { return tipoente; } set { tipoente = value; OnPropertyChanged("TipoEnte"); } }

        private string matricola;
        /// <summary>
        ///  matricola assegnata all'azienda dall'ente. tota la lunghezza potrebbe arrivare fino a 13
        /// </summary>
        [LunghezzaMax(13)]
        public string Matricola { get { return matricola; } set { matricola = value; OnPropertyChanged("Matricola"); } }

        private string descrizione;
        /// <summary>
        /// descrizione posizione EB: Presa a video e nelle select per un riscontro
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        /// <summary>
        /// Nullable, so a position can be explicitly excluded, explicitly included, or left unset;
        /// code reading it has to decide how null counts.
        /// </summary>
        private bool? swesclusioneinvio;
        /// <summary>
        /// identificativo che l'azienda è esclusa dall'invio
        /// </summary>
        public bool? swEsclusioneInvio { get { return swesclusioneinvio; } set { swesclusioneinvio = value; OnPropertyChanged("swEsclusioneInvio"); } }

        /// <summary>
        /// qui un campo utile sia per le video che per le select e che sarebbe bene popolare
        /// </summary>
        [LunghezzaMax(63)]
        public String DescrizioneMatricola { get { return descrizione + " " + matricola; } }

        private Aziende azienda;
        /// <summary>
        /// questa tabella ha gestione verticale rispetto all'anagrafe
        /// </summary>
        public Aziende Azienda { get { return azienda; } set { azienda = value; OnPropertyChanged("Azienda"); } }

    }

    /// <summary>
    /// A professional office and the professionals who work in it.
    /// </summary>
    public class Studio : ZENRELORModel
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public ObservableCollection<Professionista> Professionista { get; set; }

    }

    public class Professionista : ZENRELORModel
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public Byte? TipoProfessionista { get; set; }
    }
    /// <summary>
    /// A version of an employment relationship valid from Decorrenza up to DataFine; when DataFine
    /// is null the version has no end date. It copies company and employee details so a declaration
    /// can be built from this row alone.
    /// </summary>
    public class RapportoLavoroVarianti : AnagraficaComune
    {
        public int Id { get; set; }
        /// <summary>Verticale di Aziende attivita </summary>
        public Int32 IdAziendeAttivita { get; set; }
        /// <summary>
        /// Key of the employment relationship; several variants can share it, one for each time
        /// span.
        /// </summary>
        public Int32 IdRapportoLavoro { get; set; }
        /// <summary>Dal Rapporto di lavoro</summary>
        public DateTime Decorrenza { get; set; }
        /// <summary>Dal Rapporto di lavoro </summary>
        public DateTime? DataFine { get; set; }
        /// <summary>Tipo di assunzione secondo codifica MPI-CO</summary>
        public string TipoAssunzione { get; set; }
        public string TipoContrattoAgricoli { get; set; }
        public Byte? CategoriaContrattoAgricoli { get; set; }
        public Byte? AreaAgricoli { get; set; }
        public string LivelloAgricoli { get; set; }
        public decimal? OreSettimanaliContrattuali { get; set; }
        public string TipoParttime { get; set; }
        public string CodiceFiscale { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public DateTime? DataNascita { get; set; }
        public string Sesso { get; set; }
        public string LuogoNascita { get; set; }
        public string RagionprineVane { get; set; }

        /// <summary> Progressivo Unico contratto </summary>
        public Int32 Progressivo { get; set; }
        /// <summary>Comunicazione Mandatoria Unica Codice Agio </summary>
        public string RUDmagUnilavCodice { get; set; }
        /// <summary>Comunicazione Mandatoria Unica Codice Fiscale </summary>
        public string RUCodicefiscale { get; set; }
        /// <summary>Comunicazione Mandatoria Unica Cida </summary>
        public Int32? RUCida { get; set; }
        public decimal? PercentualeTfrFP { get; set; }
        public Int32? DACida { get; set; }
        public string IncentivoTipo { get; set; }
        public decimal? IncentivoImporto { get; set; }
        public int? IncentivoDecorrenza { get; set; }
        public int? IncentivoScadenza { get; set; }
    }
    /// <summary>
    /// A payslip for one month. Anno and Mese give the period and MeseCompetenza the accrual month,
    /// which may be different. Most values are typed in and nullable, so null means "not entered"
    /// and not zero.
    /// </summary>
    public class Cedolini : ZENRELORModel
    {
        /// <summary>Come data ritroviamo anno e mese </summary>
        public Int32 Anno { get; set; }
        public Int32 Mese { get; set; }
        public Int32 MeseCompetenza { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public Int32? GiorniAnf { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? GiorniLavorati { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? OreLavorate { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? GiorniRetribuiti { get; set; }
        /// <summary>
        /// Not nullable, unlike the fields around it, so a payslip with no value entered reads as
        /// 0.
        /// </summary>
        public int PercentualePartTime { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? ImponibilprineVane { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? AnfCorrente { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? AnfArretrati { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? EntiBilateraliContributiAzienda { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public decimal? ContributoSolidarietaPrevCompl { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public string DAComuneLavoro { get; set; }
        /// <summary>
        /// Events tied to the payslip, such as absences with their indemnity and supplement
        /// amounts.
        /// </summary>
        public ObservableCollection<Cedolinieventicalcoli> Cedolinieventicalcoli { get; set; }
        /// <summary>
        /// Per-municipality breakdown of days and pay for the payslip.
        /// </summary>
        public ObservableCollection<CedoliniDmag> CedoliniDmag { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public string TipoContribuzione { get; set; }
        public decimal? AccantonamentoTfrFP { get; set; }
        public decimal? AliquotaRiduzioneL1902015 { get; set; }
        public decimal? RetribuzioneTeorica { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public byte? NMC { get; set; }

    }
    /// <summary>
    /// One payslip event over a date span. DataFine may be null, which leaves the span open-ended.
    /// </summary>
    public class Cedolinieventicalcoli : ZENRELORModel
    {

        public string Tipo { get; set; }
        public DateTime DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public decimal? AssenzaLavoro { get; set; }
        public decimal? ImportoIndennita { get; set; }
        public decimal? ImportoIntegrazione { get; set; }
        public short? DifferenzeAccredito { get; set; }
    }
    /// <summary>
    /// Days, hours and pay for one municipality, with the Cida and tax code of a sole contact where
    /// there is one.
    /// </summary>
    public class CedoliniDmag : ZENRELORModel
    {
        public string Comune { get; set; }
        /// <summary>
        /// Not nullable, so a row always has a day count even if it is 0.
        /// </summary>
        public decimal GiorniLavorati { get; set; }
        public decimal? OreLavorate { get; set; }
        public decimal? Retribuzione { get; set; }
        public Int32? IdAziendeEntiReferenteUnico { get; set; }
        public string CodiceFiscale { get; set; }
        public Int32 Cida { get; set; }
    }
    /// <summary>
    /// One declaration file for a quarter. MeseInizio and MeseFine give the month range and
    /// InizioTrimestre and FineTrimestre give the date range; nothing here keeps the two in step.
    /// </summary>
    public class DmagFile
    {
        /// <summary>
        /// Il SAP è un codice utilizzato dall'Inps per costruire, ogni trimestre, l'estratto contributivo del lavoratore.
        /// </summary>
        public string SAP { get; set; }
        /// <summary>
        /// Set separately from ListaDmag, so it is not recalculated when the list changes.
        /// </summary>
        public int TotaleDipendenti { get; set; }
        public int MeseInizio { get; set; }
        public int MeseFine { get; set; }
        public DateTime InizioTrimestre { get; set; }
        public DateTime FineTrimestre { get; set; }
        public ObservableCollection<Dmag> ListaDmag { get; set; }
    }

    /// <summary>
    /// One declaration for one company position. It inherits the DA fields from DMAGAziendeEnti and
    /// groups the employees it covers in DmagDipendente.
    /// </summary>
    public class Dmag : DMAGAziendeEnti
    {
        /// <summary>Il campo è di in serimento manuale</summary>
        public Aziende Azienda { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public string SAP { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public string CodiceIstat { get; set; }
        public ObservableCollection<DmagDipendente> DmagDipendente { get; set; }
        public decimal? TotaleRetribuzioniSublex166 { get; set; }
        public decimal? TotaleDipendentiSublex166 { get; set; }
    }

    /// <summary>
    /// One employee in a declaration: the employment variants that apply and the monthly detail
    /// lines produced from them.
    /// </summary>
    public class DmagDipendente
    {
        public ObservableCollection<RapportoLavoroVarianti> RapportoLavoroVarianti { get; set; }
        public ObservableCollection<DmagDipendenteDettaglio> DmagDipendenteDettaglio { get; set; }
    }
    /// <summary>
    /// A single row of the declaration for one employee in one month. Rigo is stored next to Mese
    /// because one month can take more than one row; the substitute form has two rows per month.
    /// </summary>
    public class DmagDipendenteDettaglio
    {
        /// <summary>
        /// Key of the RapportoLavoroVarianti row this line comes from.
        /// </summary>
        public int IdRapportoLavoroVarianti { get; set; }
        public int Mese { get; set; }
        public int Rigo { get; set; }
        public short ZonaTariffaria { get; set; }
        public string TipoContratto { get; set; }
        public string TipoRetribuzione { get; set; }
        public decimal NumeroGiornate { get; set; }
        public decimal Retribuzione { get; set; }
        public decimal OreParttime { get; set; }
        public string TipoParttime { get; set; }
        public string CodiceIstat { get; set; }
        public string RUCodicefiscale { get; set; }
        public int? RUCida { get; set; }
        /// <summary>
        /// An int, while RetribuzioneTeorica below is a nullable decimal, so any fractional part is
        /// lost when a daily amount is stored here.
        /// </summary>
        public int RetribuzioneTeoricaGiornaliera { get; set; }
        /// <summary>
        /// A decimal here but a short? on Cedolinieventicalcoli, so a copy from an event needs both
        /// a conversion and a rule for null.
        /// </summary>
        public decimal DifferenzeAccredito { get; set; }
        public DateTime InizioEvento { get; set; }
        public DateTime FineEvento { get; set; }
        public decimal? PCPercentualeRetribuzione { get; set; }
        public string Codagio { get; set; }
        public decimal? RetribuzioneTeorica { get; set; }
        /// <summary>Il campo è di in serimento manuale</summary>
        public byte? NMC { get; set; }
    }
    /// <summary>
    /// DA fields shared by a company position and a declaration. These are the values sent with the
    /// declaration at company level.
    /// </summary>
    public class DMAGAziendeEnti : ZENRELORModel
    {
        //DMag
        public string DAComune { get; set; }
        /// <summary>proveniente da anagrafica azienda</summary>
        public int? DACida { get; set; } // proveniente da anagrafica azienda
        /// <summary>
        /// Filled in by the software, not typed in by the user.
        /// </summary>
        public int? DAProgressivo { get; set; }  //calcolato dal sw
        /// <summary>
        /// tipo ditta utilizzato in SUBLEX + Cigo
        /// </summary>
        public int? DATipoDitta1 { get; set; }
        /// <summary>
        /// da valorizzare a 3. Attualmente non utilizzato
        /// </summary>
        public int? DATipoDitta2 { get; set; }
        /// <summary>
        /// Indica al cassetto previdenziale che si tratta dell'azienda di accentramento se valorizzata a true
        /// </summary>
        public bool? DAswAccentramento { get; set; }
        /// <summary>
        /// il campo viene spedito al cassetto previdenziale come 1 se l'azienda è interessata dal riallineamento 2019-2022 oppure come 2 se non lo è
        /// </summary>
        public bool? DAswRiallineamento { get; set; }
        /// <summary>
        /// Nullable flag with no comment; null is a third state besides true and false.
        /// </summary>
        public bool? swTfrTesoreria { get; set; }

        /// <summary>
        /// Viene spedito al cassetto previdenziale nella sezione InterventiIntegrativiCIGO quando la Tipologia è 4 (CIGS)
        /// </summary>
        public byte? DACodiceAssociazione { get; set; }


    }


    /// <summary>
    /// Extends the shared selection model with the list of the ids that were picked.
    /// </summary>
    public class SelezioniAnagrafiche : GestioneAnagrafica.Model.SelezioniAnagrafiche
    {
        private ObservableCollection<int> selezionianagrafichedettaglio;
        public ObservableCollection<int> SelezioniAnagraficheDettaglio { get { return selezionianagrafichedettaglio; } set { selezionianagrafichedettaglio = value; OnPropertyChanged("SelezioniAnagraficheDettaglio"); } }
    }

    /// <summary>
    /// One company's totals for the three months of a quarter, used for printing. Days and pay are
    /// ints, so they hold whole numbers only.
    /// </summary>
    public class DMAGStampa
    {
        public string Azienda { get; set; }
        public int Mese1 { get; set; }
        public int NumeroGiornateMese1 { get; set; }
        public int RetribuzioneMese1 { get; set; }
        public int Mese2 { get; set; }
        public int NumeroGiornateMese2 { get; set; }
        public int RetribuzioneMese2 { get; set; }
        public int Mese3 { get; set; }
        public int NumeroGiornateMese3 { get; set; }
        public int RetribuzioneMese3 { get; set; }
    }

    /// <summary>
    /// Input for printing the substitute form: the year, the company, the employee variant and the
    /// print date.
    /// </summary>
    public class DMAGSost
    {
        public int Anno { get; set; }
        public Aziende Azienda { get; set; }
        public RapportoLavoroVarianti Dipendente { get; set; }
        public DateTime DataStampa { get; set; }
    }

    /// <summary>
    /// Flat rows for the substitute form, with every value already turned into text. Field names
    /// end in a month of two digits (01 to 12) and then a row number (1 or 2), so Giorni031 is
    /// March, row 1. The form therefore holds at most two rows per month; any further detail lines
    /// for a month have no field to go in.
    /// </summary>
    public class DMAGSostStampa
    {
        public string RagionprineVaneAzienda { get; set; }

        public string IndirizzoAzienda { get; set; }
        public string CapAzienda { get; set; }
        public string ComuneAzienda { get; set; }
        public string ProvinciaAzienda { get; set; }
        public string CodiceFiscaleAzienda { get; set; }
        public string CodiceIstatAzienda { get; set; }
        public string Anno { get; set; }
        public string TipoDenunciaOTI { get; set; }
        public string TipoDenunciaOTD { get; set; }
        public string TipoDitta1 { get; set; }
        public string TipoDitta2 { get; set; }
        public string TipoDitta3 { get; set; }
        public string SedeInps { get; set; }
        public string DescrizioneSedeInps { get; set; }
        public string ProgressivoAssunzione { get; set; }
        public string CodiceFiscaleDipendente { get; set; }
        public string Categoria { get; set; }
        public string Qualifica { get; set; }
        public string DataAssunzione { get; set; }
        public string DataCessazione { get; set; }
        public string CognomeDipendente { get; set; }
        public string NomeDipendente { get; set; }
        public string DataNascitaDipendente { get; set; }
        public string SessoDipendente { get; set; }
        public string ProvinciaNascitaDipendente { get; set; }
        public string ComuneNascitaDipendente { get; set; }
        public string ComuneResidenzaDipendente { get; set; }
        public string CapResidenzaDipendente { get; set; }
        public string DataOdierna { get; set; }
        public string Mese01 { get; set; }
        public string TipoContratto011 { get; set; }
        public string TipoContratto012 { get; set; }
        public string TipoRetribuzione011 { get; set; }
        public string TipoRetribuzione012 { get; set; }
        public string Giorni011 { get; set; }
        public string Giorni012 { get; set; }
        public string Retribuzioni011 { get; set; }
        public string Retribuzioni012 { get; set; }
        public string Mese02 { get; set; }
        public string TipoContratto021 { get; set; }
        public string TipoContratto022 { get; set; }
        public string TipoRetribuzione021 { get; set; }
        public string TipoRetribuzione022 { get; set; }
        public string Giorni021 { get; set; }
        public string Giorni022 { get; set; }
        public string Retribuzioni021 { get; set; }
        public string Retribuzioni022 { get; set; }

        public string Mese03 { get; set; }
        public string TipoContratto031 { get; set; }
        public string TipoContratto032 { get; set; }
        public string TipoRetribuzione031 { get; set; }
        public string TipoRetribuzione032 { get; set; }

        public string Giorni031 { get; set; }
        public string Giorni032 { get; set; }

        public string Retribuzioni031 { get; set; }
        public string Retribuzioni032 { get; set; }

        public string Mese04 { get; set; }
        public string TipoContratto041 { get; set; }
        public string TipoContratto042 { get; set; }
        public string TipoRetribuzione041 { get; set; }
        public string TipoRetribuzione042 { get; set; }
        public string Giorni041 { get; set; }

        public string Giorni042 { get; set; }

        public string Retribuzioni041 { get; set; }

        public string Retribuzioni042 { get; set; }

        public string Mese05 { get; set; }

        public string TipoContratto051 { get; set; }
        public string TipoContratto052 { get; set; }
        public string TipoRetribuzione051 { get; set; }
        public string TipoRetribuzione052 { get; set; }

        public string Giorni051 { get; set; }
        public string Giorni052 { get; set; }

        public string Retribuzioni051 { get; set; }
        public string Retribuzioni052 { get; set; }
        public string Mese06 { get; set; }
        public string TipoContratto061 { get; set; }
        public string TipoContratto062 { get; set; }
        public string TipoRetribuzione061 { get; set; }
        public string TipoRetribuzione062 { get; set; }

        public string Giorni061 { get; set; }
        public string Giorni062 { get; set; }

        public string Retribuzioni061 { get; set; }
        public string Retribuzioni062 { get; set; }

        public string Mese07 { get; set; }
        public string TipoContratto071 { get; set; }
        public string TipoContratto072 { get; set; }
        public string TipoRetribuzione071 { get; set; }
        public string TipoRetribuzione072 { get; set; }

        public string Giorni071 { get; set; }
        public string Giorni072 { get; set; }
        public string Retribuzioni071 { get; set; }
        public string Retribuzioni072 { get; set; }

        public string Mese08 { get; set; }
        public string TipoContratto081 { get; set; }
        public string TipoContratto082 { get; set; }
        public string TipoRetribuzione081 { get; set; }
        public string TipoRetribuzione082 { get; set; }

        public string Giorni081 { get; set; }
        public string Giorni082 { get; set; }

        public string Retribuzioni081 { get; set; }
        public string Retribuzioni082 { get; set; }

        public string Mese09 { get; set; }
        public string TipoContratto091 { get; set; }
        public string TipoContratto092 { get; set; }
        public string TipoRetribuzione091 { get; set; }
        public string TipoRetribuzione092 { get; set; }

        public string Giorni091 { get; set; }
        public string Giorni092 { get; set; }

        public string Retribuzioni091 { get; set; }
        public string Retribuzioni092 { get; set; }
        public string Mese10 { get; set; }
        public string TipoContratto101 { get; set; }
        public string TipoContratto102 { get; set; }
        public string TipoRetribuzione101 { get; set; }
        public string TipoRetribuzione102 { get; set; }

        public string Giorni101 { get; set; }
        public string Giorni102 { get; set; }

        public string Retribuzioni101 { get; set; }
        public string Retribuzioni102 { get; set; }

        public string Mese11 { get; set; }
        public string TipoContratto111 { get; set; }
        public string TipoContratto112 { get; set; }
        public string TipoRetribuzione111 { get; set; }
        public string TipoRetribuzione112 { get; set; }

        public string Giorni111 { get; set; }
        public string Giorni112 { get; set; }

        public string Retribuzioni111 { get; set; }
        public string Retribuzioni112 { get; set; }
        public string Mese12 { get; set; }
        public string TipoContratto121 { get; set; }
        public string TipoContratto122 { get; set; }
        public string TipoRetribuzione121 { get; set; }
        public string TipoRetribuzione122 { get; set; }

        public string Giorni121 { get; set; }
        public string Giorni122 { get; set; }

        public string Retribuzioni121 { get; set; }
        public string Retribuzioni122 { get; set; }
        public int IdAziendeAttivita { get; set; }

    }

    /// <summary>
    /// One company's days and pay for the three months of a quarter, in a form that can be edited.
    /// Values are non-nullable decimals, so an unset month reads as 0, and every setter raises a
    /// change notification by literal name for binding.
    /// </summary>
    public class DMAGVariazione : ZENRELORModel
    {
        private string codicefiscale;
        private string ragionprinevane;
        private decimal giornimese1;
        private decimal retribuzionemese1;
        private decimal giornimese2;
        private decimal retribuzionemese2;
        private decimal giornimese3;
        private decimal retribuzionemese3;

        public string CodiceFiscale
        {
            get
            {
                return codicefiscale;
            }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        public string RagionprineVane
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

        public decimal GiorniMese1
        {
            get
            {
                return giornimese1;
            }
            set
            {
                giornimese1 = value;
                OnPropertyChanged("GiorniMese1");
            }
        }

        public decimal RetribuzioneMese1
        {
            get
            {
                return retribuzionemese1;
            }
            set
            {
                retribuzionemese1 = value;
                OnPropertyChanged("RetribuzioneMese1");
            }
        }

        public decimal GiorniMese2
        {
            get
            {
                return giornimese2;
            }
            set
            {
                giornimese2 = value;
                OnPropertyChanged("GiorniMese2");
            }
        }

        public decimal RetribuzioneMese2
        {
            get
            {
                return retribuzionemese2;
            }
            set
            {
                retribuzionemese2 = value;
                OnPropertyChanged("RetribuzioneMese2");
            }
        }

        public decimal GiorniMese3
        {
            get
            {
                return giornimese3;
            }
            set
            {
                giornimese3 = value;
                OnPropertyChanged("GiorniMese3");
            }
        }

        public decimal RetribuzioneMese3
        {
            get
            {
                return retribuzionemese3;
            }
            set
            {
                retribuzionemese3 = value;
                OnPropertyChanged("RetribuzioneMese3");
            }
        }
    }
}
