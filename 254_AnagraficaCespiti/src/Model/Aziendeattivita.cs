/*
 * Holds record types: some are plain property bags, while those deriving from ZENRELORModel keep
 * each value in a private field and call OnPropertyChanged with the property's name on every set.
 * Those same types implement IDataErrorInfo: their indexer answers for one column at a time
 * whether a required value is missing, and it also rewrites the IsValid flag inherited from
 * ZENRELORModel for the whole record. Parent records hold child collections (ListaEsercizi,
 * ListaCoefficienti, ListaMovimenti), and each child carries the parent's key in its own Id field.
 * Nothing here keeps those keys in step, and no validator looks inside a collection.
 */
using AnagraficaCespiti.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq.Expressions;

namespace AnagraficaCespiti.Model
{
    /// <summary>
    /// A plain record with auto-properties and no validator. Unlike the other ZENRELORModel types
    /// here, it never calls OnPropertyChanged and never touches IsValid.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }
        /// <summary>
        /// Codice is a Byte, so only values from 0 to 255 can be stored.
        /// </summary>
        public Byte Codice { get; set; }
        public String Descrizione { get; set; }
        /// <summary>
        /// Both dates are nullable. No rule here requires an end date to fall after the start date.
        /// </summary>
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        /// <summary>
        /// CespitiGruppo and CespitiSpecie are nullable ints. Nothing here checks them against any
        /// Id of the other records.
        /// </summary>
        public int? CespitiGruppo { get; set; }
        public int? CespitiSpecie { get; set; }
        /// <summary>
        /// Auto-properties here raise no change notice even though the class derives from ZENRELORModel,
        /// so the screen is not told when they are set.
        /// </summary>
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }


    /// <summary>
    /// A plain data class that does not derive from ZENRELORModel, so it has no change calls, no
    /// IsValid flag and no validation. It is the element type of Aziendeattivita.ListaEsercizi.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAttivita and Anno are plain ints. Nothing here enforces a single row per pair, or that
        /// IdAttivita matches the Id of the owning Aziendeattivita.
        /// </summary>
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
        public String RegimeContabile { get; set; }
        public String RegimeIVA { get; set; }
        public String RegimeAgrario { get; set; }
        /// <summary>
        /// Most flags in this class are Boolean?, so they have three states. Code that reads them
        /// must treat null apart from false.
        /// </summary>
        public Boolean? swVentilazione { get; set; }
        /// <summary>
        /// The decimal values here carry no range or precision attributes, unlike those in the
        /// validated types below.
        /// </summary>
        public Decimal? ForfetizzazioneIVA { get; set; }
        public Decimal? ProRata { get; set; }
        public Boolean? VersamentoIVTrimestre { get; set; }
        public Boolean? swIvaSospensione { get; set; }
        public Decimal? PlafonAnnuo { get; set; }
        /// <summary>
        /// A nullable Byte, limited to 0 to 255 when set.
        /// </summary>
        public Byte? TipoInvioTelematico { get; set; }
        public String ModelloIvaAnnuale { get; set; }
        public String ModelloRedditi { get; set; }
        public Boolean? AperturaEffettuata { get; set; }
        public Boolean? ChiusuraEffettuata { get; set; }
        public Decimal? AliquotaIRAP { get; set; }
        public String IntraPeriodoAcquisti { get; set; }
        public String IntraPeriodoVendite { get; set; }
        /// <summary>
        /// Both references are nullable ints and are never resolved or checked in this class.
        /// </summary>
        public int? IdAnagraficaObbligato { get; set; }
        public int? IdAnagraficaDelegato { get; set; }
        public String PeriodicitaIva { get; set; }
        public Boolean? ContabilitaPressoTerzi { get; set; }
        public Boolean? PrimoAnnoContabilitaPressoTerzi { get; set; }
        public Boolean? IntraPrimoAnno { get; set; }
        public Boolean? IntraCessazioneVariazioneAttivita { get; set; }
        public Boolean? IntraValoreAnnuoArrivi { get; set; }
        public Boolean? IntraValoreAnnuoSpedizioni { get; set; }
        public int? IntraSezioneDogana { get; set; }
        /// <summary>
        /// Nullable, so a row with no value here stays null instead of holding DateTime.MinValue.
        /// </summary>
        public DateTime? UltimoBollato { get; set; }
    }

    /// <summary>
    /// Every property setter calls OnPropertyChanged, even when the value is unchanged. The
    /// IDataErrorInfo indexer requires Codice and Descrizione to be non-empty.
    /// </summary>
    public class Cespitivoci : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each public property reads and writes exactly one of these fields, so any change made
        /// through the properties goes through its setter.
        /// </summary>
        private int id;
        private string codice;
        private string descrizione;
        private bool? riduzione502008;
        private int? idcespitiraccordi;
        private ObservableCollection<Cespiticoefficienti> listacoefficienti;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }

        /// <summary>
        /// Tagged LunghezzaMax(10). The indexer below only checks that the value is not null or
        /// empty; it never compares its length.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }

        [LunghezzaMax(200)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        /// <summary>
        /// Not required. A null value passes validation.
        /// </summary>
        public bool? Riduzione502008 { get => riduzione502008; set { riduzione502008 = value; OnPropertyChanged(nameof(Riduzione502008)); } }
        /// <summary>
        /// A nullable link that the indexer never checks, so a record with no value here is still
        /// valid.
        /// </summary>
        public int? IdCespitiRaccordi { get => idcespitiraccordi; set { idcespitiraccordi = value; OnPropertyChanged(nameof(IdCespitiRaccordi)); } }

        /// <summary>
        /// Always null, so no record-level message is given. Errors come only from the per-column
        /// indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Reset before the checks so a record corrected since the last query turns valid
                // again. Each later check clears it for bridator own failure whatever column was asked,
                // so after any query IsValid covers the whole record while the returned message
                // covers only columnName.
                IsValid = true;
                // All failing columns share this single message.
                string errore = "Campo obbligatorio";
                string risultato = null;
                //Elenco messaggi errore

                if (string.IsNullOrEmpty(Codice))
                {
                    // This line runs whatever column was asked for. So a query for Descrizione
                    // while Codice is empty returns null but still leaves IsValid false.
                    IsValid = false;
                    // The compare is a case-sensitive string equality against nameof. A caller
                    // must pass the exact property name, or the call gets null back even for an
                    // empty field.
                    if (columnName == nameof(Codice))
                        risultato = errore;
                }

                // This check runs even after the Codice check fails. Since only the column asked
                // for can set risultato, at most one of the two messages is ever returned.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione))
                        risultato = errore;
                }

                // Null means this column has no error. Example: with Codice empty and Descrizione
                // set to "Arredi", asking for "Codice" returns "Campo obbligatorio", asking for
                // "Descrizione" returns null, and IsValid is false after either query.
                return risultato;
            }
        }

        /// <summary>
        /// The indexer does not read this list, so a record with a null or empty list still passes.
        /// Each Cespiticoefficienti carries its own IdVoce, and nothing here sets it from Id.
        /// </summary>
        public ObservableCollection<Model.Cespiticoefficienti> ListaCoefficienti { get => listacoefficienti; set { listacoefficienti = value; OnPropertyChanged(nameof(ListaCoefficienti)); } }
    }

    /// <summary>
    /// Uses the same change-call and validation pattern as Cespitivoci. Only Codice and Descrizione
    /// are required. Every Conto value is optional.
    /// </summary>
    public class Cespitiraccordi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// Each Conto field is a nullable int. The indexer checks none of them, so a record with
        /// every one null is valid.
        /// </summary>
        private int? contoacquistobene;
        private int? contocostoammortamentoordinario;
        private int? contocostoammortamentoanticipato;
        private int? contorivalutazione;
        private int? contosvalutazione;
        private int? contoplusvalenzareinvestita;
        private int? contospeseincrementative;
        private int? contofondoammortamentoordinario;
        private int? contofondoammortamentoanticipato;
        private int? contofondoammortamentonondeducibile;
        private int? contominusvalenze;
        private int? contoplusvalenze;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }

        [LunghezzaMax(10)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }

        /// <summary>
        /// Tagged LunghezzaMax(100), while the Descrizione of Cespitivoci is tagged
        /// LunghezzaMax(200). The validator here checks only for an empty value.
        /// </summary>
        [LunghezzaMax(100)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        public int? ContoAcquistoBene { get => contoacquistobene; set { contoacquistobene = value; OnPropertyChanged(nameof(ContoAcquistoBene)); } }
        public int? ContoCostoAmmortamentoOrdinario { get => contocostoammortamentoordinario; set { contocostoammortamentoordinario = value; OnPropertyChanged(nameof(ContoCostoAmmortamentoOrdinario)); } }
        public int? ContoCostoAmmortamentoAnticipato { get => contocostoammortamentoanticipato; set { contocostoammortamentoanticipato = value; OnPropertyChanged(nameof(ContoCostoAmmortamentoAnticipato)); } }
        public int? ContoRivalutazione { get => contorivalutazione; set { contorivalutazione = value; OnPropertyChanged(nameof(ContoRivalutazione)); } }
        public int? ContoSvalutazione { get => contosvalutazione; set { contosvalutazione = value; OnPropertyChanged(nameof(ContoSvalutazione)); } }
        public int? ContoPlusvalenzaReinvestita { get => contoplusvalenzareinvestita; set { contoplusvalenzareinvestita = value; OnPropertyChanged(nameof(ContoPlusvalenzaReinvestita)); } }
        public int? ContoSpeseIncrementative { get => contospeseincrementative; set { contospeseincrementative = value; OnPropertyChanged(nameof(ContoSpeseIncrementative)); } }
        public int? ContoFondoAmmortamentoOrdinario { get => contofondoammortamentoordinario; set { contofondoammortamentoordinario = value; OnPropertyChanged(nameof(ContoFondoAmmortamentoOrdinario)); } }
        public int? ContoFondoAmmortamentoAnticipato { get => contofondoammortamentoanticipato; set { contofondoammortamentoanticipato = value; OnPropertyChanged(nameof(ContoFondoAmmortamentoAnticipato)); } }
        public int? ContoFondoAmmortamentoNonDeducibile { get => contofondoammortamentonondeducibile; set { contofondoammortamentonondeducibile = value; OnPropertyChanged(nameof(ContoFondoAmmortamentoNonDeducibile)); } }
        public int? ContoMinusvalenze { get => contominusvalenze; set { contominusvalenze = value; OnPropertyChanged(nameof(ContoMinusvalenze)); } }
        public int? ContoPlusvalenze { get => contoplusvalenze; set { contoplusvalenze = value; OnPropertyChanged(nameof(ContoPlusvalenze)); } }

        /// <summary>
        /// Always null. Validation is reported only per column.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is first set true and then lowered for each failing required field. This
                // makes it describe the whole record, whatever column was asked for.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                //Elenco messaggi errore

                if (string.IsNullOrEmpty(Codice))
                {
                    // IsValid drops even when the column asked for is not Codice. Only the
                    // returned message depends on the column.
                    IsValid = false;
                    if (columnName == nameof(Codice))
                        risultato = errore;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione))
                        risultato = errore;
                }

                // Null for every column except a required one that is empty.
                return risultato;
            }
        }
    }

    /// <summary>
    /// Follows the same pattern as the classes above. Tipo is the only required value, so Codice
    /// and Descrizione may both be empty and the record still passes.
    /// </summary>
    public class Cespitigruppi : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int? idparent;
        private string tipo;
        private string codice;
        private int? idvoce;
        private string descrizione;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        /// <summary>
        /// A nullable int that the indexer never reads. A record with no IdParent is valid.
        /// </summary>
        public int? IdParent { get => idparent; set { idparent = value; OnPropertyChanged(nameof(IdParent)); } }

        /// <summary>
        /// Tagged LunghezzaMax(1). The indexer checks only that Tipo is not null or empty.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged(nameof(Tipo)); } }

        [LunghezzaMax(10)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged(nameof(Codice)); } }
        /// <summary>
        /// Nullable and not validated. This differs from Cespitianagrafica and Cespiticoefficienti,
        /// where IdVoce is a required int.
        /// </summary>
        public int? IdVoce { get => idvoce; set { idvoce = value; OnPropertyChanged(nameof(IdVoce)); } }

        [LunghezzaMax(500)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // The reset only counts because the one check below can lower it again. After any
                // query, IsValid simply tells whether Tipo is empty.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                //Elenco messaggi errore

                if (string.IsNullOrEmpty(Tipo))
                {
                    // With Tipo null and Codice "01", every query sets IsValid false, but only a
                    // query for "Tipo" returns the message.
                    IsValid = false;
                    if (columnName == nameof(Tipo))
                        risultato = errore;
                }

                // Null unless the query asks for Tipo and Tipo is empty.
                return risultato;
            }
        }
    }

    /// <summary>
    /// The element type of Cespitivoci.ListaCoefficienti. Its two int keys, IdVoce and Anno, treat
    /// zero as missing.
    /// </summary>
    public class Cespiticoefficienti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// A non-nullable int, so a new record starts at 0. The indexer reads 0 as not set.
        /// </summary>
        private int idvoce;
        private int anno;
        private decimal? aliquota;
        private int? anniminimo;
        private int? annimassimo;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdVoce { get => idvoce; set { idvoce = value; OnPropertyChanged(nameof(IdVoce)); } }

        /// <summary>
        /// Tagged CifreIntere(4). The indexer rejects only 0, so a value such as -5 or 12345 is not
        /// caught here.
        /// </summary>
        [CifreIntere(4)]
        public int Anno { get => anno; set { anno = value; OnPropertyChanged(nameof(Anno)); } }

        /// <summary>
        /// Optional and tagged CifreIntere(3) with CifreDecimali(2). A null value passes
        /// validation.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? Aliquota { get => aliquota; set { aliquota = value; OnPropertyChanged(nameof(Aliquota)); } }

        /// <summary>
        /// AnniMinimo and AnniMassimo are both optional. Nothing here requires the minimum to be no
        /// greater than the maximum.
        /// </summary>
        [CifreIntere(2)]
        public int? AnniMinimo { get => anniminimo; set { anniminimo = value; OnPropertyChanged(nameof(AnniMinimo)); } }

        [CifreIntere(2)]
        public int? AnniMassimo { get => annimassimo; set { annimassimo = value; OnPropertyChanged(nameof(AnniMassimo)); } }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Uses the same reset-then-lower pattern as the other validators.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                //Elenco messaggi errore

                if (IdVoce == 0)
                {
                    // Zero stands for a missing key because the field cannot be null. For a new
                    // record that is the default, until IdVoce is assigned.
                    IsValid = false;
                    if (columnName == nameof(IdVoce))
                        risultato = errore;
                }

                // Any non-zero year passes. For example, Anno 2 is valid here.
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(Anno))
                        risultato = errore;
                }

                // Null means the column asked for has no error.
                return risultato;
            }
        }
    }
    /// <summary>
    /// A plain data class with no change calls and no validation.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public int IdAziendaAppalto { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Cantiere is a nullable int, and nothing here checks it against Aziendecantieri.Id.
        /// </summary>
        public int? Cantiere { get; set; }
    }
    /// <summary>
    /// A plain data class. IdAzienda is a short, unlike the int keys used elsewhere in this code.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public short IdAzienda { get; set; }
        public string Descrizione { get; set; }
    }
    /// <summary>
    /// A plain data class with an Id, Codice and Descrizione, and no validation.
    /// </summary>
    public class Centricosto
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// Uses the same change-call and validation pattern as above. IdAttivita, CodiceCespite,
    /// TipoCespite, Descrizione and IdVoce are required, and the constructor gives TipoCespite a
    /// starting value.
    /// </summary>
    public class Cespitianagrafica : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idattivita;
        private string codicecespite;
        private string tipocespite;
        private string descrizione;
        private string descrizioneaggiuntiva;
        private string matricola;
        /// <summary>
        /// A non-nullable int, so 0 serves as the not-set value the indexer rejects. Compare the
        /// nullable IdVoce of Cespitigruppi.
        /// </summary>
        private int idvoce;
        private bool? swmanutenzione;
        private bool? swaliquotaridotta;
        private decimal? percentualeindetraibilita;
        private decimal? valoremaxdetraibile;
        /// <summary>
        /// A one-character string field, not a bool like the sw flags.
        /// </summary>
        private string beneminore516;
        private bool? swchiuso;
        private int? idcommessa;
        private int? idcantiere;
        private int? idcentrocosto;
        private int? idprimanota;
        private bool? swbenenonutilizzato;
        private bool? swcalcolosuperiper;
        private int? annifitto;
        /// <summary>
        /// Holds the child movements. Each Cespitimovimenti also carries its own IdCespite, which
        /// is not filled from Id here.
        /// </summary>
        private ObservableCollection<Cespitimovimenti> listamovimenti;
        private TotaliCespite totalicespite;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdAttivita { get => idattivita; set { idattivita = value; OnPropertyChanged(nameof(IdAttivita)); } }

        [LunghezzaMax(20)]
        public string CodiceCespite { get => codicecespite; set { codicecespite = value; OnPropertyChanged(nameof(CodiceCespite)); } }

        /// <summary>
        /// Tagged LunghezzaMax(2). Its starting value is set in the constructor.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoCespite { get => tipocespite; set { tipocespite = value; OnPropertyChanged(nameof(TipoCespite)); } }

        [LunghezzaMax(100)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }

        /// <summary>
        /// Tagged LunghezzaMax(999). This value is optional and not checked by the indexer.
        /// </summary>
        [LunghezzaMax(999)]
        public string DescrizioneAggiuntiva { get => descrizioneaggiuntiva; set { descrizioneaggiuntiva = value; OnPropertyChanged(nameof(DescrizioneAggiuntiva)); } }

        [LunghezzaMax(20)]
        public string Matricola { get => matricola; set { matricola = value; OnPropertyChanged(nameof(Matricola)); } }
        public int IdVoce { get => idvoce; set { idvoce = value; OnPropertyChanged(nameof(IdVoce)); } }
        public bool? swManutenzione { get => swmanutenzione; set { swmanutenzione = value; OnPropertyChanged(nameof(swManutenzione)); } }
        public bool? swAliquotaRidotta { get => swaliquotaridotta; set { swaliquotaridotta = value; OnPropertyChanged(nameof(swAliquotaRidotta)); } }

        /// <summary>
        /// PercentualeIndetraibilita and ValoreMaxDetraibile are optional. The indexer reads
        /// neither.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? PercentualeIndetraibilita { get => percentualeindetraibilita; set { percentualeindetraibilita = value; OnPropertyChanged(nameof(PercentualeIndetraibilita)); } }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreMaxDetraibile { get => valoremaxdetraibile; set { valoremaxdetraibile = value; OnPropertyChanged(nameof(ValoreMaxDetraibile)); } }

        /// <summary>
        /// Tagged LunghezzaMax(1). Optional.
        /// </summary>
        [LunghezzaMax(1)]
        public string BeneMinore516 { get => beneminore516; set { beneminore516 = value; OnPropertyChanged(nameof(BeneMinore516)); } }
        /// <summary>
        /// Nullable, with no validation. No other property here reads it.
        /// </summary>
        public bool? swChiuso { get => swchiuso; set { swchiuso = value; OnPropertyChanged(nameof(swChiuso)); } }
        public int? IdCommessa { get => idcommessa; set { idcommessa = value; OnPropertyChanged(nameof(IdCommessa)); } }
        public int? IdCantiere { get => idcantiere; set { idcantiere = value; OnPropertyChanged(nameof(IdCantiere)); } }
        public int? IdCentroCosto { get => idcentrocosto; set { idcentrocosto = value; OnPropertyChanged(nameof(IdCentroCosto)); } }
        public int? IdPrimaNota { get => idprimanota; set { idprimanota = value; OnPropertyChanged(nameof(IdPrimaNota)); } }
        public bool? swBeneNonUtilizzato { get => swbenenonutilizzato; set { swbenenonutilizzato = value; OnPropertyChanged(nameof(swBeneNonUtilizzato)); } }
        public bool? swCalcoloSuperIper { get => swcalcolosuperiper; set { swcalcolosuperiper = value; OnPropertyChanged(nameof(swCalcoloSuperIper)); } }

        /// <summary>
        /// Tagged CifreIntere(3). Optional.
        /// </summary>
        [CifreIntere(3)]
        public int? AnniFitto { get => annifitto; set { annifitto = value; OnPropertyChanged(nameof(AnniFitto)); } }

        public Cespitianagrafica()
        {
            // This goes through the property setter, so OnPropertyChanged runs during
            // construction. A new record also passes the TipoCespite check until the value is
            // cleared.
            TipoCespite = "MB";
        }
        /// <summary>
        /// Always null. Only the per-column indexer reports errors.
        /// </summary>
        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // The flag is reset and then lowered by the five checks below. With IdAttivita 0
                // and everything else filled in, a query for "Descrizione" returns null but leaves
                // IsValid false.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                //Elenco messaggi errore

                if (IdAttivita == 0)
                {
                    // 0 is the default of a non-nullable int, so a new record fails here until
                    // IdAttivita is assigned.
                    IsValid = false;
                    if (columnName == nameof(IdAttivita))
                        risultato = errore;
                }

                // Null and "" both fail. A code made only of spaces passes, because IsNullOrEmpty
                // does not trim.
                if (string.IsNullOrEmpty(CodiceCespite))
                {
                    IsValid = false;
                    if (columnName == nameof(CodiceCespite))
                        risultato = errore;
                }

                // This fails only if TipoCespite is set to null or "" after construction.
                if (string.IsNullOrEmpty(TipoCespite))
                {
                    IsValid = false;
                    if (columnName == nameof(TipoCespite))
                        risultato = errore;
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione))
                        risultato = errore;
                }

                // Uses the same rule as IdAttivita: zero counts as missing.
                if (IdVoce == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(IdVoce))
                        risultato = errore;
                }

                // Null means the column asked for is valid.
                return risultato;
            }
        }

        /// <summary>
        /// ListaMovimenti and TotaliCespite are not checked by the indexer, so a record can be
        /// valid with both null.
        /// </summary>
        public ObservableCollection<Model.Cespitimovimenti> ListaMovimenti { get => listamovimenti; set { listamovimenti = value; OnPropertyChanged(nameof(ListaMovimenti)); } }
        public TotaliCespite TotaliCespite { get => totalicespite; set { totalicespite = value; OnPropertyChanged(nameof(TotaliCespite)); } }
    }

    /// <summary>
    /// The element type of Cespitianagrafica.ListaMovimenti. Five values are required, and two of
    /// them are value types whose default counts as missing.
    /// </summary>
    public class Cespitimovimenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcespite;
        private string tipomovimento;
        private string descrizione;
        /// <summary>
        /// A non-nullable DateTime, so an unset value is DateTime.MinValue. That is the value the
        /// indexer rejects.
        /// </summary>
        private DateTime datamovimento;
        private string numerodocumento;
        private int? idclifor;
        private int? protocolloiva;
        private int? protocolloivabis;
        /// <summary>
        /// A non-nullable decimal, so an unset value is 0. The indexer treats 0 as missing.
        /// </summary>
        private decimal valoremovimento;
        private decimal? valoreterreno;
        private bool? swvaloreterrenoincluso;
        private decimal? aliquota;
        private bool? swaliquotamanuale;
        private bool? swvenditaparziale;
        private bool? swregistro;
        private int? idprimanota;
        private DateTime? datainizioutilizzo;

        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdCespite { get => idcespite; set { idcespite = value; OnPropertyChanged(nameof(IdCespite)); } }

        [LunghezzaMax(2)]
        public string TipoMovimento { get => tipomovimento; set { tipomovimento = value; OnPropertyChanged(nameof(TipoMovimento)); } }

        [LunghezzaMax(100)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); } }
        /// <summary>
        /// Never null. A date never assigned stays at DateTime.MinValue.
        /// </summary>
        public DateTime DataMovimento { get => datamovimento; set { datamovimento = value; OnPropertyChanged(nameof(DataMovimento)); } }

        [LunghezzaMax(10)]
        public string NumeroDocumento { get => numerodocumento; set { numerodocumento = value; OnPropertyChanged(nameof(NumeroDocumento)); } }
        /// <summary>
        /// Nullable and not validated.
        /// </summary>
        public int? IdClifor { get => idclifor; set { idclifor = value; OnPropertyChanged(nameof(IdClifor)); } }

        /// <summary>
        /// ProtocolloIva and ProtocolloIvaBis are optional and tagged with integer-digit limits.
        /// The indexer ignores them.
        /// </summary>
        [CifreIntere(6)]
        public int? ProtocolloIva { get => protocolloiva; set { protocolloiva = value; OnPropertyChanged(nameof(ProtocolloIva)); } }

        [CifreIntere(2)]
        public int? ProtocolloIvaBis { get => protocolloivabis; set { protocolloivabis = value; OnPropertyChanged(nameof(ProtocolloIvaBis)); } }

        /// <summary>
        /// Tagged CifreIntere(8) and CifreDecimali(2). The indexer checks only that the value is
        /// not zero.
        /// </summary>
        [CifreIntere(8), CifreDecimali(2)]
        public decimal ValoreMovimento { get => valoremovimento; set { valoremovimento = value; OnPropertyChanged(nameof(ValoreMovimento)); } }

        /// <summary>
        /// Optional. How it relates to swValoreTerrenoIncluso is not checked here.
        /// </summary>
        [CifreIntere(8), CifreDecimali(2)]
        public decimal? ValoreTerreno { get => valoreterreno; set { valoreterreno = value; OnPropertyChanged(nameof(ValoreTerreno)); } }
        public bool? swValoreTerrenoIncluso { get => swvaloreterrenoincluso; set { swvaloreterrenoincluso = value; OnPropertyChanged(nameof(swValoreTerrenoIncluso)); } }
        /// <summary>
        /// Optional. The indexer does not read swAliquotaManuale either.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public decimal? Aliquota { get => aliquota; set { aliquota = value; OnPropertyChanged(nameof(Aliquota)); } }
        public bool? swAliquotaManuale { get => swaliquotamanuale; set { swaliquotamanuale = value; OnPropertyChanged(nameof(swAliquotaManuale)); } }
        public bool? swVenditaParziale { get => swvenditaparziale; set { swvenditaparziale = value; OnPropertyChanged(nameof(swVenditaParziale)); } }
        public bool? swRegistro { get => swregistro; set { swregistro = value; OnPropertyChanged(nameof(swRegistro)); } }
        public int? IdPrimaNota { get => idprimanota; set { idprimanota = value; OnPropertyChanged(nameof(IdPrimaNota)); } }
        /// <summary>
        /// Nullable. No rule relates it to DataMovimento.
        /// </summary>
        public DateTime? DataInizioUtilizzo { get => datainizioutilizzo; set { datainizioutilizzo = value; OnPropertyChanged(nameof(DataInizioUtilizzo)); } }


        /// <summary>
        /// Always null. Errors are reported only per column.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Same reset-then-lower pattern. IsValid ends false if any of the five checks
                // below fails.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                //Elenco messaggi errore

                if (IdCespite == 0)
                {
                    // IdCespite is a non-nullable int, so 0 stands for a missing parent key.
                    IsValid = false;
                    if (columnName == nameof(IdCespite))
                        risultato = errore;
                }

                if (string.IsNullOrEmpty(TipoMovimento))
                {
                    // Null and "" both lower IsValid. A space-only value passes.
                    IsValid = false;
                    if (columnName == nameof(TipoMovimento))
                        risultato = errore;
                }

                // Uses the same rule as the other string checks: IsNullOrEmpty, with no trimming.
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == nameof(Descrizione))
                        risultato = errore;
                }

                // MinValue is the default of a non-nullable DateTime, so it stands for a date that
                // was never set.
                if (DataMovimento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == nameof(DataMovimento))
                        risultato = errore;
                }

                // Only exactly zero is rejected. For example, -150.00 and 0.01 both pass, so the
                // sign is not checked here.
                if (ValoreMovimento == 0)
                {
                    IsValid = false;
                    if (columnName == nameof(ValoreMovimento))
                        risultato = errore;
                }

                // Null unless the column asked for is one of the five required ones and is empty
                // or zero.
                return risultato;
            }
        }
    }
}
