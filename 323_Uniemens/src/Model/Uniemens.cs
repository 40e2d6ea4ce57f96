/*
 * Declares the data shapes used to build and check Uniemens reports. An employee aggregate hangs
 * its tags, wage-supplement rows, weeks, days, previous-month corrections and extra data on public
 * collections. Beside it sit lookup codes, generation options, print rows, public-sector and fund
 * detail, records with a validating indexer, company wage-supplement entries, errors, correction
 * settings and union counts. Most setters store the value and then call the inherited
 * OnPropertyChanged with the property's name; the INPDAP and fund classes use plain
 * auto-properties instead. Parent and child rows are linked by integer Id fields and by nullable
 * keys such as IdUniemensdipendenti and IdUniemensmeseprec.
 */
using Controlli;
using Libreria;
using System.Collections.ObjectModel;
using System.Data.SqlTypes;
using Libreria.GestioneTabelle;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using Microsoft.Win32;
using System.Windows.Controls;

namespace Uniemens.Model
{
    /// <summary>
    /// Extends Uniemensdipendenti with eleven child collections exposed as public fields, not
    /// properties. Each is null until a caller assigns it, and replacing one raises no change
    /// notification because no setter runs.
    /// </summary>
    public class Uniemens:Uniemensdipendenti
    { 
        public ObservableCollection<Uniemenstag> Ttag;
        public ObservableCollection<Uniemenscig> Tcig;
        public ObservableCollection<Uniemensautorizcig> Tautorizcig;
        public ObservableCollection<Uniemensvariazioni> Tvariazioni;
        public ObservableCollection<Uniemenssettimane> Tsettimane;
        public ObservableCollection<Uniemensgiorni> Tgiorni;
        /// <summary>
        /// Each Uniemensmeseprec here carries its own Tsettimane and TUniemensgiorno fields, so
        /// week and day lists appear at two levels: on this aggregate and inside each
        /// previous-month item.
        /// </summary>
        public ObservableCollection<Uniemensmeseprec> Tmeseprec;
        /// <summary>
        /// Unlike Tgiorni, whose Uniemensgiorni items have no keys, this holds Uniemensgiorno rows
        /// keyed by Id and linked through IdUniemensdipendenti or IdUniemensmeseprec.
        /// </summary>
        public ObservableCollection<Uniemensgiorno> TUniemensgiorno;
        public ObservableCollection<Uniemensdifferenzeaccredito> TUniemensdifferenzeaccredito;
        public ObservableCollection<Uniemensinfoagg> Tinfoagg;
        public ObservableCollection<Uniemenseventicig> TUniemenseventicig;
    }

    /// <summary>
    /// Lookup code row. Codice is declared with LunghezzaMax(4) and ToUpper(true). Dal and Al are
    /// both nullable, so either end of the validity window may be unset. Every flag is a nullable
    /// bool, so a stored null stays distinct from false.
    /// </summary>
    public class Codicidm : ZENRELORModel
    {
        private string codice;
        private string descrizione;
        private DateTime? dal;
        private DateTime? al;
        private bool? swflagrichiesta1;
        private bool? swflagrichiesta2;
        private bool? swflagrichiesta3;
        private bool? swflagrichiesta4;
        private short? indicetag;
        private bool? swinfoagg;
        private bool? swinfoaggcontributivo;
        private string attributoinfoagg;

        [LunghezzaMax(4), ToUpper(true)]
        public string Codice { get => codice; set {codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }        
        public DateTime? Dal { get => dal; set { dal = value; OnPropertyChanged("Dal"); } }
        public DateTime? Al { get => al; set { al = value; OnPropertyChanged("Al"); } }
        public bool? swFlagRichiesta1 { get => swflagrichiesta1; set { swflagrichiesta1 = value; OnPropertyChanged("swFlagRichiesta1"); } }
        public bool? swFlagRichiesta2 { get => swflagrichiesta2; set { swflagrichiesta2 = value; OnPropertyChanged("swFlagRichiesta2"); } }
        public bool? swFlagRichiesta3 { get => swflagrichiesta3; set { swflagrichiesta3 = value; OnPropertyChanged("swFlagRichiesta3"); } }
        public bool? swFlagRichiesta4 { get => swflagrichiesta4; set { swflagrichiesta4 = value; OnPropertyChanged("swFlagRichiesta4"); } }
        [CifreIntere(3)]
        public short? IndiceTag { get => indicetag; set { indicetag = value; OnPropertyChanged("IndiceTag"); } }
        public bool? swInfoAgg { get => swinfoagg; set { swinfoagg = value; OnPropertyChanged("swInfoAgg"); } }
        public bool? swInfoAggContributivo { get => swinfoaggcontributivo; set { swinfoaggcontributivo = value; OnPropertyChanged("swInfoAggContributivo"); } }
        [LunghezzaMax(50)]
        public string AttributoInfoAgg { get => attributoinfoagg; set { attributoinfoagg = value; OnPropertyChanged("AttributoInfoAgg"); } }

    }

    /// <summary>
    /// Options for one generation run: the presentation office text plus non-nullable switches,
    /// each false on a new object. swSingolaAzienda and swElencoAziende are separate booleans, so
    /// nothing in this class keeps them exclusive of each other.
    /// </summary>
    public class Uniemensgenerazione : ZENRELORModel
    {
        private string sedepresentazione;
        private bool swsingolazienda;
        private bool swelencoaziende;
        private bool swescludicollaboratori;
        private string posagritipodenuncia;
        private bool swsolodenunciaaziendale;
        private bool swsolosospensionecodiv19;
        private bool swcollaboratorisospesicodiv19;
        private bool swcontrollofile;
        private bool swuniemenscig;

        public string SedePresentazione { get => sedepresentazione; set { sedepresentazione = value; OnPropertyChanged("SedePresentazione"); } }
        public bool swSingolaAzienda { get => swsingolazienda; set { swsingolazienda = value; OnPropertyChanged("swSingolaAzienda"); } }
        public bool swElencoAziende { get => swelencoaziende; set { swelencoaziende = value; OnPropertyChanged("swElencoAziende"); } }

        public bool swEscludiCollaboratori { get => swescludicollaboratori; set { swescludicollaboratori = value; OnPropertyChanged("swEscludiCollaboratori"); } }
        public bool swSoloDenunciaAziendale { get => swsolodenunciaaziendale; set { swsolodenunciaaziendale = value; OnPropertyChanged("swSoloDenunciaAziendale"); } }
        public bool swSoloSospensioneCodiv19 { get => swsolosospensionecodiv19; set { swsolosospensionecodiv19 = value; OnPropertyChanged("swSoloSospensioneCodiv19"); } }
        public bool swCollaboratoriSospesiCodiv19 { get => swcollaboratorisospesicodiv19; set { swcollaboratorisospesicodiv19 = value; OnPropertyChanged("swCollaboratoriSospesiCodiv19"); } }
        public bool swControlloFile { get => swcontrollofile; set { swcontrollofile = value; OnPropertyChanged("swControlloFile"); } }
        public bool swUniemensCig { get => swuniemenscig; set { swuniemenscig = value; OnPropertyChanged("swUniemensCig"); } }

    }

    /// <summary>
    /// One line of a tag preview. Tipo is an int here, where Uniemenstag.Tipo is a short. Importo
    /// is text, so no digit attributes or numeric checks apply to it in this class.
    /// </summary>
    public class UniemensgenerazioneTAG : ZENRELORModel
    {
        private int tipo;
        private string descrizione;
        private string causale;
        private string importo;

        public int Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }        
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string Causale { get => causale; set { causale = value; OnPropertyChanged("Causale"); } }
        public string Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); } }
    }

    #region Stampa DM
    /// <summary>
    /// One printed row of the DM summary. Rigo is the only non-nullable number, so every row reads
    /// 0 there until set. The count and money columns are nullable, so a row can leave them blank.
    /// </summary>
    public class StampaDM : ZENRELORModel
    {
        private int rigo;
        private string codice;
        private string qualifica;
        private string tipocontribuzione;
        private int? numerodipendenti;
        private int? numerogiornate;
        private decimal? retribuzioni;
        private decimal? debito;
        private decimal? aliquota;
        private decimal? credito;
        private string qfnumeroautorizzazione;
        private int? qfnumerooreordinarie;
        private int? qfnumeroorestraordinarie;

        public int Rigo { get => rigo; set { rigo = value; OnPropertyChanged("Rigo"); } }
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }
        public string Qualifica { get => qualifica; set { qualifica = value; OnPropertyChanged("Qualifica"); } }
        public string TipoContribuzione { get => tipocontribuzione; set { tipocontribuzione = value; OnPropertyChanged("TipoContribuzione"); } }
        public int? NumeroDipendenti { get => numerodipendenti; set { numerodipendenti = value; OnPropertyChanged("NumeroDipendenti"); } }
        public int? NumeroGiornate { get => numerogiornate; set { numerogiornate = value; OnPropertyChanged("NumeroGiornate"); } }
        public decimal? Retribuzioni { get => retribuzioni; set { retribuzioni = value; OnPropertyChanged("Retribuzioni"); } }
        public decimal? Debito { get => debito; set { debito = value; OnPropertyChanged("Debito"); } }
        public decimal? Aliquota { get => aliquota; set { aliquota = value; OnPropertyChanged("Aliquota"); } }
        public decimal? Credito { get => credito; set { credito = value; OnPropertyChanged("Credito"); } }
        public string QFNumeroAutorizzazione { get => qfnumeroautorizzazione; set { qfnumeroautorizzazione = value; OnPropertyChanged("QFNumeroAutorizzazione"); } }
        public int? QFNumeroOreOrdinarie { get => qfnumerooreordinarie; set { qfnumerooreordinarie = value; OnPropertyChanged("QFNumeroOreOrdinarie"); } }
        public int? QFNumeroOreStraordinarie { get => qfnumeroorestraordinarie; set { qfnumeroorestraordinarie = value; OnPropertyChanged("QFNumeroOreStraordinarie"); } }
    }
    #endregion

    #region INPDAP

    /// <summary>
    /// Public-sector detail for an employee, built on UniemensdipendentiAgg for identity and
    /// contract data. Its own members are auto-properties, so unlike the inherited ones they never
    /// call OnPropertyChanged. Casse stays null until assigned.
    /// </summary>
    public class UniemensINPDAP : UniemensdipendentiAgg
    {
        public byte? InpdapCodiceRegime { get; set; }
        public byte? InpdapTipoImpiego { get; set; }
        public string InpdapComparto { get; set; }
        public string InpdapSottoComparto { get; set; }
        public string InpdapQualifica { get; set; }

        public byte? InpdapTipoServizio { get; set; }
        public byte? InpdapMotivoCessazione { get; set; }
        public DateTime? InpdapDataOpzioneTFR { get; set; }

        /// <summary>
        /// From TipoSceltaTfr downward, every amount is a nullable decimal, so an amount that is
        /// not used stays null rather than 0.
        /// </summary>
        public string TipoSceltaTfr { get; set; }
        public DateTime? DataIscrizioneFondo { get; set; }
        public decimal? GiorniLavorati { get; set; }
        public decimal? ImponibileTFR { get; set; }
        public decimal? StipendioTabellare { get; set; }
        public decimal? RetribIndivAnzianita { get; set; }
        public decimal? ContributoSolidarietaPrevCompl { get; set; }

        public ObservableCollection<Casse> Casse { get; set; }

        public decimal? InpdapAspettativaSindacaleL30070 { get; set; }
        
    }

    /// <summary>
    /// One fund entry with its taxable base and contributions. Its auto-properties give no change
    /// notification.
    /// </summary>
    public class Casse: ZENRELORModel
    {
        public string Tipo { get; set; }
        public string CodiceDMA{ get; set; }
        public decimal? Imponibile { get; set; }
        public decimal? Contributo { get; set; }
        public decimal? Contributo1percento { get; set; }
        public List<CasseSgravi> ListaSgravi { get; set; }

        /// <summary>
        /// ListaSgravi is created here so callers can add reliefs at once. A new Casse therefore
        /// starts with an empty list, not null, though the public setter can still replace it.
        /// </summary>
        public Casse()
        {
            ListaSgravi = new List<CasseSgravi>();
        }
    }

    /// <summary>
    /// Reliefs may refer to an earlier month, so each one carries bridator own year and month next to
    /// bridator code, amount and taxable base.
    /// </summary>
    public class CasseSgravi
    {
        public int Anno { get; set; }
        public int Mese { get; set; }
        public string Codice { get; set; }
        public decimal Importo { get; set; }
        public decimal Imponibile { get; set; }
    }

    #endregion

    #region Uniemensenpals
    /// <summary>
    /// Record keyed by tax code, company, IdAziendaEnti, month and year; the indexer below checks
    /// that these five are filled.
    /// </summary>
    public class Uniemensenpals : ZENRELORModel
    {
        private int id;
        private string codicefiscale;
        private short idazienda;
        private int idaziendaenti;
        /// <summary>
        /// Mese is a byte and Anno a short. Beyond the non-zero test in the indexer neither is
        /// range-checked, so a Mese of 13 passes.
        /// </summary>
        private byte mese;
        private short anno;
        private string provincialuogolavoro;
        private string dipendente;
        private string nome;
        private string cognome;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(16)]
        public string CodiceFiscale { get => codicefiscale; set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); } }
        public short IdAzienda { get => idazienda; set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        public int IdAziendaEnti { get => idaziendaenti; set { idaziendaenti = value; OnPropertyChanged("IdAziendaEnti"); } }
        public byte Mese { get => mese; set { mese = value; OnPropertyChanged("Mese"); } }
        public short Anno { get => anno; set { anno = value; OnPropertyChanged("Anno"); } }
        [LunghezzaMax(2)]
        public string ProvinciaLuogoLavoro { get => provincialuogolavoro; set { provincialuogolavoro = value; OnPropertyChanged("ProvinciaLuogoLavoro"); } }

        /// <summary>
        /// Always null, so the object never reports a whole-record message; all reporting goes
        /// through the indexer.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Each call resets IsValid to true and then re-checks all five required fields, whatever
        /// columnName is. IsValid therefore describes the whole record, while the returned text
        /// covers only the asked column. Example: with CodiceFiscale empty and Mese 3, asking for
        /// "Mese" returns null but leaves IsValid false, and asking for "CodiceFiscale" returns
        /// "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;

                if (string.IsNullOrEmpty(CodiceFiscale))
                {
                    IsValid = false;
                    if (columnName == "CodiceFiscale") { result = msg; }
                }

                // These non-nullable numbers cannot hold null, so 0 is treated as missing. A real
                // value of 0 would also be reported as required.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda") { result = msg; }
                }

                if (IdAziendaEnti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziendaEnti") { result = msg; }
                }

                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese") { result = msg; }
                }

                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno") { result = msg; }
                }

                return result;
            }
        }

        /// <summary>
        /// These three setters store the value without calling OnPropertyChanged, and the indexer
        /// does not check any of them.
        /// </summary>
        public string Dipendente { get => dipendente; set { dipendente = value; } }
        public string Nome { get => nome; set { nome = value; } }
        public string Cognome { get => cognome; set { cognome = value; } }
    }
    #endregion

    #region Uniemensenpalsdettaglio
    /// <summary>
    /// Detail line for a PeriodoDal–PeriodoAl span, with its codes and wage and contribution
    /// amounts. The money fields are declared for five whole and two decimal digits, so at most
    /// 99999.99. ImportoAgevolato is the exception and carries no digit attribute.
    /// </summary>
    public class Uniemensenpalsdettaglio : ZENRELORModel
    {
        private int id;
        private DateTime? periododal;
        private DateTime? periodoal;
        private short? numerogiornilavorati;
        private string codicequalifica;
        private string tiporapporto;
        private string codiceretribuzione;
        private decimal? importoretribuzione;
        private string codiceagevolazione;
        private string codicealiquota;
        private decimal? importoagevolato;
        private decimal? contributonormale;
        private decimal? contributoaggiuntivo;
        private decimal? contributosolidarieta;
        private decimal? trattenutapensione;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public DateTime? PeriodoDal { get => periododal; set { periododal = value; OnPropertyChanged("PeriodoDal"); } }
        public DateTime? PeriodoAl { get => periodoal; set { periodoal = value; OnPropertyChanged("PeriodoAl"); } }
        public short? NumeroGiorniLavorati { get => numerogiornilavorati; set { numerogiornilavorati = value; OnPropertyChanged("NumeroGiorniLavorati"); } }
        [LunghezzaMax(3)]
        public string CodiceQualifica { get => codicequalifica; set { codicequalifica = value; OnPropertyChanged("CodiceQualifica"); } }
        [LunghezzaMax(1)]
        public string TipoRapporto { get => tiporapporto; set { tiporapporto = value; OnPropertyChanged("TipoRapporto"); } }
        [LunghezzaMax(2)]
        public string CodiceRetribuzione { get => codiceretribuzione; set { codiceretribuzione = value; OnPropertyChanged("CodiceRetribuzione"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ImportoRetribuzione { get => importoretribuzione; set { importoretribuzione = value; OnPropertyChanged("ImportoRetribuzione"); } }
        [LunghezzaMax(2)]
        public string CodiceAgevolazione { get => codiceagevolazione; set { codiceagevolazione = value; OnPropertyChanged("CodiceAgevolazione"); } }
        [LunghezzaMax(2)]
        public string CodiceAliquota { get => codicealiquota; set { codicealiquota = value; OnPropertyChanged("CodiceAliquota"); } }
        public decimal? ImportoAgevolato { get => importoagevolato; set { importoagevolato = value; OnPropertyChanged("ImportoAgevolato"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoNormale { get => contributonormale; set { contributonormale = value; OnPropertyChanged("ContributoNormale"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoAggiuntivo { get => contributoaggiuntivo; set { contributoaggiuntivo = value; OnPropertyChanged("ContributoAggiuntivo"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ContributoSolidarieta { get => contributosolidarieta; set { contributosolidarieta = value; OnPropertyChanged("ContributoSolidarieta"); } }
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TrattenutaPensione { get => trattenutapensione; set { trattenutapensione = value; OnPropertyChanged("TrattenutaPensione"); } }

        public string Error => null;

        /// <summary>
        /// This indexer never reports an error and always leaves IsValid true, so the length and
        /// digit attributes on this class are the only limits on bridator values.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = null;
                return msg;
            }
        }
    }
    #endregion

    #region UniemensCIGAziende
    /// <summary>
    /// Company-level wage-supplement entry for one authorisation, tied to its company row through
    /// IdUniemensAzienda. Importo is declared for six whole and two decimal digits. Tags holds
    /// Uniemenstag rows, and that type carries an IdUniemensCIGAzienda key of the same int kind as
    /// Id here.
    /// </summary>
    public class Uniemenscigazienda : ZENRELORModel
    {
        private int id;
        private int iduniemensazienda;
        private string numeroautorizzazione;
        private string tipo;
        private string descrizionetipo;
        private decimal? importo;
        private ObservableCollection<Uniemenstag> tags;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int IdUniemensAzienda { get => iduniemensazienda; set { iduniemensazienda = value; OnPropertyChanged("IdUniemensAzienda"); } }
        /// <summary>
        /// Allows 12 characters, one fewer than NumeroAutorizzazione on Uniemensautorizcig, and has
        /// no ToUpper attribute.
        /// </summary>
        [LunghezzaMax(12)]
        public string NumeroAutorizzazione { get => numeroautorizzazione; set { numeroautorizzazione = value; OnPropertyChanged("NumeroAutorizzazione"); } }
        [LunghezzaMax(1)]
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }
        public string DescrizioneTipo { get => descrizionetipo; set { descrizionetipo = value; OnPropertyChanged("DescrizioneTipo"); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); } }
        public ObservableCollection<Uniemenstag> Tags { get => tags; set{ tags = value; OnPropertyChanged("Tags"); } }

    }
    #endregion    

    #region Errori
    /// <summary>
    /// One error text paired with the company and employee labels it belongs to. All three are
    /// plain strings with no length attribute.
    /// </summary>
    public class UniemensErrori : ZENRELORModel
    {
        private string ragionprinevaneazienda;
        private string ragionprinevanedipendente;
        private string errore;

        public string RagionprineVaneAzienda { get => ragionprinevaneazienda; set { ragionprinevaneazienda = value; OnPropertyChanged("RagionprineVaneAzienda"); } }
        public string RagionprineVaneDipendente { get => ragionprinevanedipendente; set { ragionprinevanedipendente = value; OnPropertyChanged("RagionprineVaneDipendente"); } }
        public string Errore { get => errore; set { errore = value; OnPropertyChanged("Errore"); } }
    }
    #endregion

    #region AziendeFile
    /// <summary>
    /// One company included in a generated file, with bridator employee count and taxable total.
    /// </summary>
    public class UniemensAziendeFile : ZENRELORModel
    {
        private string ragionprinevaneazienda;
        private string matricola;
        private int numerodipendenti;
        /// <summary>
        /// Holds whole units only. Assigning a decimal needs an explicit conversion, which drops or
        /// rounds the cents.
        /// </summary>
        private int imponibile;

        public string RagionprineVaneAzienda { get => ragionprinevaneazienda; set { ragionprinevaneazienda = value; OnPropertyChanged("RagionprineVaneAzienda"); } }
        public string Matricola { get => matricola; set { matricola = value; OnPropertyChanged("Matricola"); } }
        public int NumeroDipendenti { get => numerodipendenti; set { numerodipendenti = value; OnPropertyChanged("NumeroDipendenti"); } }
        public int Imponibile { get => imponibile; set { imponibile = value; OnPropertyChanged("Imponibile"); } }
    }
    #endregion

    #region Uniemenscorrezione
    /// <summary>
    /// Settings for a correction run over a span from MeseDa/AnnoDa to MeseA/AnnoA. It holds the
    /// variation type and issuing body as Tabelle entries, the act's identifiers and date, and the
    /// employees to correct. The span bounds are plain ints, 0 until set.
    /// </summary>
    public class UniemensCorrezione : ZENRELORModel
    {
        private int meseda;
        private int annoda;
        private int mesea;
        private int annoa;
        private bool swincludidenunciaaziendale;
        private Tabelle tipovariazione;
        private string identinvioattoinps;
        private Tabelle tipoenteredattore;
        private DateTime? dataatto;
        private string identatto;
        private ObservableCollection<Uniemensdipendenti> listauniemensdipendenti;

        public int MeseDa { get => meseda; set { meseda = value; OnPropertyChanged("MeseDa"); } }
        public int AnnoDa { get => annoda; set { annoda = value; OnPropertyChanged("AnnoDa"); } }
        public int MeseA { get => mesea; set { mesea = value; OnPropertyChanged("MeseA"); } }
        public int AnnoA { get => annoa; set { annoa = value; OnPropertyChanged("AnnoA"); } }
        public bool swEscludiDenunciaAziendale { get => swincludidenunciaaziendale; set { swincludidenunciaaziendale = value; OnPropertyChanged("swEscludiDenunciaAziendale"); } }
        public Tabelle TipoVariazione { get => tipovariazione; set { tipovariazione = value; OnPropertyChanged("TipoVariazione"); } }
        public string IdentInvioAttoINPS { get => identinvioattoinps; set { identinvioattoinps = value; OnPropertyChanged("IdentInvioAttoINPS"); } }
        public Tabelle TipoEnteRedattore{ get => tipoenteredattore; set { tipoenteredattore = value; OnPropertyChanged("TipoEnteRedattore"); } }
        public DateTime? DataAtto { get => dataatto; set { dataatto = value; OnPropertyChanged("DataAtto"); } }
        public string IdentAtto { get => identatto; set { identatto = value; OnPropertyChanged("IdentAtto"); } }

        /// <summary>
        /// Null until assigned. Replacing the list calls OnPropertyChanged, but adding items only
        /// raises the collection's own CollectionChanged event.
        /// </summary>
        public ObservableCollection<Uniemensdipendenti> ListaUniemensDipendenti { get => listauniemensdipendenti; set { listauniemensdipendenti = value; OnPropertyChanged("ListaUniemensDipendenti"); } }

    }
    #endregion

    #region Uniemensgiorni
    /// <summary>
    /// Keyed day row. Both parent keys are nullable, so a day can belong to an employee record
    /// through IdUniemensdipendenti or to a previous-month correction through IdUniemensmeseprec.
    /// This matches the TUniemensgiorno fields on Uniemens and Uniemensmeseprec. Giorno is a short
    /// here, where Uniemensgiorni uses a byte.
    /// </summary>
    public class Uniemensgiorno : ZENRELORModel
    {
        private int id;
        private int? iduniemensdipendenti;
        private short giorno;
        private string tipocopertura;
        private bool lavorato;
        private int? iduniemensmeseprec;
        private ObservableCollection<Uniemensgiornodettaglio> uniemensgiornodettaglio;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int? IdUniemensdipendenti { get => iduniemensdipendenti; set { iduniemensdipendenti = value; OnPropertyChanged("IdUniemensdipendenti"); } }
        public short Giorno { get => giorno; set { giorno = value; OnPropertyChanged("Giorno"); } }
        public string TipoCopertura { get => tipocopertura; set { tipocopertura = value; OnPropertyChanged("TipoCopertura"); } }
        public bool Lavorato { get => lavorato; set { lavorato = value; OnPropertyChanged("Lavorato"); } }
        public int? IdUniemensmeseprec { get => iduniemensmeseprec; set { iduniemensmeseprec = value; OnPropertyChanged("IdUniemensmeseprec"); } }
        public ObservableCollection<Uniemensgiornodettaglio> Uniemensgiornodettaglio { get => uniemensgiornodettaglio; set { uniemensgiornodettaglio = value; OnPropertyChanged("Uniemensgiornodettaglio"); } }
    }
    #endregion

    #region Uniemensgiornodettaglio
    /// <summary>
    /// One event on a keyed day, tied to it by the non-nullable IdUniemensGiorno. The
    /// wage-supplement identification is split into a one-character type and a number of up to 16
    /// characters.
    /// </summary>
    public class Uniemensgiornodettaglio : ZENRELORModel
    {
        private int id;
        private int iduniemensgiorno;
        private string codiceevento;
        private int? numerooreevento;
        private string identeventocigtipo;
        private string identeventocignumero;
        private string infoaggevento;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int IdUniemensGiorno { get => iduniemensgiorno; set { iduniemensgiorno = value; OnPropertyChanged("IdUniemensGiorno"); } }
        [LunghezzaMax(3)]
        public string CodiceEvento { get => codiceevento; set { codiceevento = value; OnPropertyChanged("CodiceEvento"); } }
        [CifreIntere(4)]
        public int? NumeroOreEvento { get => numerooreevento; set { numerooreevento = value; OnPropertyChanged("NumeroOreEvento"); } }
        [LunghezzaMax(1)]
        public string IdentEventoCigTipo { get => identeventocigtipo; set { identeventocigtipo = value; OnPropertyChanged("IdentEventoCigTipo"); } }
        [LunghezzaMax(16)]
        public string IdentEventoCigNumero { get => identeventocignumero; set { identeventocignumero = value; OnPropertyChanged("IdentEventoCigNumero"); } }
        [LunghezzaMax(40)]
        public string InfoAggEvento { get => infoaggevento; set { infoaggevento = value; OnPropertyChanged("InfoAggEvento"); } }

    }
    #endregion

    #region Uniemensdifferenzeaccredito
    /// <summary>
    /// Per-employee event row with a crediting difference. The employee key is nullable, while the
    /// difference is a required int declared for four digits, so a new row starts at 0.
    /// </summary>
    public class Uniemensdifferenzeaccredito : ZENRELORModel
    {
        private int id;
        private int? iduniemensdipendenti;
        private string codiceevento;
        private int diffgiornisettimaccredito;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int? IdUniemensDipendenti { get => iduniemensdipendenti; set { iduniemensdipendenti = value; OnPropertyChanged("IdUniemensDipendenti"); } }
        [LunghezzaMax(3)]
        public string CodiceEvento { get => codiceevento; set { codiceevento = value; OnPropertyChanged("CodiceEvento"); } }
        [CifreIntere(4)]
        public int DiffGiorniSettimAccredito { get => diffgiornisettimaccredito; set { diffgiornisettimaccredito = value; OnPropertyChanged("DiffGiorniSettimAccredito"); } }

    }
    #endregion

    #region Uniemenssindacati
    /// <summary>
    /// Union membership count for one company row, month, contract and federation. AnnoMese allows
    /// six characters here, against seven in Uniemenscig, Uniemensvariazioni and Uniemensmeseprec.
    /// NumeroIscritti is required, while the RSA count may be null.
    /// </summary>
    public class Uniemenssindacati : ZENRELORModel
    {
        private int id;
        private int iduniemensazienda;
        private string annomese;
        private string codicecontratto;
        private string codicefederazione;
        private short numeroiscritti;
        private short? numeroiscrittirsa;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public int IdUniemensAzienda { get => iduniemensazienda; set { iduniemensazienda = value; OnPropertyChanged("IdUniemensAzienda"); } }

        [LunghezzaMax(6)]
        public string AnnoMese { get => annomese; set { annomese = value; OnPropertyChanged("AnnoMese"); } }
        [LunghezzaMax(6)]
        public string CodiceContratto { get => codicecontratto; set { codicecontratto = value; OnPropertyChanged("CodiceContratto"); } }
        [LunghezzaMax(6)]
        public string CodiceFederazione { get => codicefederazione; set { codicefederazione = value; OnPropertyChanged("CodiceFederazione"); } }
        [CifreIntere(5)]
        public short NumeroIscritti { get => numeroiscritti; set { numeroiscritti = value; OnPropertyChanged("NumeroIscritti"); } }
        [CifreIntere(5)]
        public short? NumeroIscrittiRSA { get => numeroiscrittirsa; set { numeroiscrittirsa = value; OnPropertyChanged("NumeroIscrittiRSA"); } }
    }
    #endregion

}
