/*
 * Bindable data classes for the HACCP area: maintenance intervention types, deposits with their
 * usage periods, temperature readings and sanitisation records, plus plain row shapes for a
 * temperature printout, technicians and article requirements. The notifying classes derive from
 * Libreria.ZENRELORModel, keep each value in a private field, and in most setters call
 * OnPropertyChanged with the property name as a literal string. These classes also implement
 * IDataErrorInfo: Error is always null, and the indexer checks the required fields, setting the
 * inherited IsValid flag for the whole object while returning a message only for the column asked
 * about. Stampatemperature, Tecnici and ArticoliFabbisognoDB are plain auto-property holders with
 * no notification or validation.
 */
using Libreria;
using System;

namespace HACCP.Model
{
    /// <summary>
    /// Tipi di interventi presenti in manutenzione
    /// </summary>
    public class TipiInterventi : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            // OnPropertyChanged gets the literal "Id", as every setter here passes its own name;
            // if a property is renamed, its string must change with it.
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string tipotabella;

        public string TipoTabella
        {
            get { return tipotabella; }
            set { tipotabella = value; OnPropertyChanged("TipoTabella"); }
        }

        private string descrizione;
        /// <summary>
        /// Descrizione carries LunghezzaMax(50) but is not among the fields the indexer requires,
        /// so an empty description still leaves IsValid true.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private string valori;

        /// <summary>
        /// Required by the indexer together with TipoTabella; null and the empty string both count
        /// as missing.
        /// </summary>
        public string Valori
        {
            get { return valori; }
            set { valori = value; OnPropertyChanged("Valori"); }
        }

        /// <summary>
        /// The object-level error is always null, so any error text comes only from the per-column
        /// indexer below.
        /// </summary>
        public string Error => null;

        /// <summary>
        /// Each call checks every required field whatever column is named, but sets ris only when
        /// the empty field is the one asked for. Example: TipoTabella "X" and Valori "" queried for
        /// "TipoTabella" returns null yet leaves IsValid false; queried for "Valori" it returns
        /// "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is set back to true on every call, so it reflects only the field values
                // at the most recent indexer call.
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string ris = null;
                if (string.IsNullOrEmpty(TipoTabella))
                {
                    IsValid = false;
                    if (columnName == "TipoTabella") ris = obbligatorio;
                }
                if (string.IsNullOrEmpty(Valori))
                {
                    IsValid = false;
                    if (columnName == "Valori") ris = obbligatorio;
                }

                return ris;
            }
        }
    }

    /// <summary>
    /// Anagrafica dei depositi per possibilità di controllo delle temperature
    /// </summary>
    public class Deposito : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private short idaziende;

        /// <summary>
        /// A non-nullable short, so zero is the value the indexer treats as not chosen, and a
        /// freshly created Deposito fails validation until this is set.
        /// </summary>
        public short IdAziende
        {
            get { return idaziende; }
            set { idaziende = value; OnPropertyChanged("IdAziende"); }
        }

        private string codice;

        /// <summary>
        /// Codice is required by the indexer as well as carrying LunghezzaMax(10).
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private string descrizione;

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private int? idaziendeattivita;

        public int? IdAziendeAttivita
        {
            get { return idaziendeattivita; }
            set { idaziendeattivita = value; OnPropertyChanged("IdAziendeAttivita"); }
        }

        private bool? swhtlincidenzacolazione;

        /// <summary>
        /// This and the other nullable switches have three states. Code that compares with == true,
        /// as RichiamoLavoriPulizia does for LocaleSanificare, treats null the same as false.
        /// </summary>
        public bool? swHtlIncidenzaColazione
        {
            get { return swhtlincidenzacolazione; }
            set { swhtlincidenzacolazione = value; OnPropertyChanged("swHtlIncidenzaColazione"); }
        }

        private bool? swhtlincidenzapranzo;

        public bool? swHtlIncidenzaPranzo
        {
            get { return swhtlincidenzapranzo; }
            set { swhtlincidenzapranzo = value; OnPropertyChanged("swHtlIncidenzaPranzo"); }
        }

        private bool? swhtlincidenzacena;

        public bool? swHtlIncidenzaCena
        {
            get { return swhtlincidenzacena; }
            set { swhtlincidenzacena = value; OnPropertyChanged("swHtlIncidenzaCena"); }
        }

        private bool? swdepositoprincipale;
        public bool? swDepositoPrincipale
        {
            get { return swdepositoprincipale; }
            set { swdepositoprincipale = value; OnPropertyChanged("swDepositoPrincipale"); }
        }

        private bool? swdepositomaterieprime;
        public bool? swDepositoMateriePrime
        {
            get { return swdepositomaterieprime; }
            set { swdepositomaterieprime = value; OnPropertyChanged("swDepositoMateriePrime"); }
        }

        private bool? swdepositosemilavorati;
        public bool? swDepositoSemilavorati
        {
            get { return swdepositosemilavorati; }
            set { swdepositosemilavorati = value; OnPropertyChanged("swDepositoSemilavorati"); }
        }

        private decimal? siancapacita;
        /// <summary>
        /// CifreIntere(10) and CifreDecimali(3) are attached to this nullable capacity. The indexer
        /// does not check it, so null passes validation.
        /// </summary>
        [CifreIntere(10)]
        [CifreDecimali(3)]
        public decimal? sianCapacita
        {
            get { return siancapacita; }
            set { siancapacita = value; OnPropertyChanged("sianCapacita"); }
        }

        private string reparto01;

        /// <summary>
        /// Reparto01 to Reparto10 are ten separate slots of the same shape, each with
        /// LunghezzaMax(10). There is no indexed access, so code that handles all of them must name
        /// each property.
        /// </summary>
        [LunghezzaMax(10)]
        public string Reparto01
        {
            get { return reparto01; }
            set { reparto01 = value; OnPropertyChanged("Reparto01"); }
        }

        private string reparto02;

        [LunghezzaMax(10)]
        public string Reparto02
        {
            get { return reparto02; }
            set { reparto02 = value; OnPropertyChanged("Reparto02"); }
        }

        private string reparto03;

        [LunghezzaMax(10)]
        public string Reparto03
        {
            get { return reparto03; }
            set { reparto03 = value; OnPropertyChanged("Reparto03"); }
        }

        private string reparto04;

        [LunghezzaMax(10)]
        public string Reparto04
        {
            get { return reparto04; }
            set { reparto04 = value; OnPropertyChanged("Reparto04"); }
        }

        private string reparto05;

        [LunghezzaMax(10)]
        public string Reparto05
        {
            get { return reparto05; }
            set { reparto05 = value; OnPropertyChanged("Reparto05"); }
        }

        private string reparto06;

        [LunghezzaMax(10)]
        public string Reparto06
        {
            get { return reparto06; }
            set { reparto06 = value; OnPropertyChanged("Reparto06"); }
        }

        private string reparto07;

        [LunghezzaMax(10)]
        public string Reparto07
        {
            get { return reparto07; }
            set { reparto07 = value; OnPropertyChanged("Reparto07"); }
        }

        private string reparto08;

        [LunghezzaMax(10)]
        public string Reparto08
        {
            get { return reparto08; }
            set { reparto08 = value; OnPropertyChanged("Reparto08"); }
        }

        private string reparto09;

        [LunghezzaMax(10)]
        public string Reparto09
        {
            get { return reparto09; }
            set { reparto09 = value; OnPropertyChanged("Reparto09"); }
        }

        private string reparto10;

        [LunghezzaMax(10)]
        public string Reparto10
        {
            get { return reparto10; }
            set { reparto10 = value; OnPropertyChanged("Reparto10"); }
        }

        private string haccpprocedura;

        [LunghezzaMax(20)]
        public string HaccpProcedura
        {
            get { return haccpprocedura; }
            set { haccpprocedura = value; OnPropertyChanged("HaccpProcedura"); }
        }

        private string haccpscheda;

        [LunghezzaMax(20)]
        public string HaccpScheda
        {
            get { return haccpscheda; }
            set { haccpscheda = value; OnPropertyChanged("HaccpScheda"); }
        }

        private DateTime? datafineutilizzo;

        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set { datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); }
        }

        private int? enowebiddeposito;

        public int? EnowebIdDeposito
        {
            get { return enowebiddeposito; }
            set { enowebiddeposito = value; OnPropertyChanged("EnowebIdDeposito"); }
        }

        /// <summary>
        /// CodiceAttivita and IdSede are auto-properties. Unlike most members of this class,
        /// setting them raises no change notice through OnPropertyChanged.
        /// </summary>
        public int? CodiceAttivita { get; set; }

        public int? IdSede { get; set; }

        private int? iddeposito;

        /// <summary>
        /// RichiamoTemperature reads a value here that is not null or zero (as IsNullOrZero judges
        /// it) as the Id of another Deposito in ListaDepositi. It then adds that other deposit to
        /// ListaRaggruppamenti.
        /// </summary>
        public int? IdDeposito
        {
            get
            { return iddeposito; }
            set
            { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }

        private string sigla;
        [LunghezzaMax(10)]
        public string Sigla
        {
            get { return sigla; }
            set { sigla = value; OnPropertyChanged("Sigla"); }
        }

        private string rilevazionetemperatura;
        /// <summary>
        /// A one-character code. RichiamoTemperature adds this deposit to ListaRaggruppamenti when
        /// it equals "O", and the string == comparison is case-sensitive.
        /// </summary>
        [LunghezzaMax(1)]
        public string RilevazioneTemperatura
        {
            get { return rilevazionetemperatura; }
            set { rilevazionetemperatura = value; OnPropertyChanged("RilevazioneTemperatura"); }
        }

        private string descrizionereparto;
        public string DescrizioneReparto
        {
            get { return descrizionereparto; }
            set { descrizionereparto = value; OnPropertyChanged("DescrizioneReparto"); }
        }

        private Libreria.GestioneTabelle.Tabelle colorehaccp;
        public Libreria.GestioneTabelle.Tabelle ColoreHaccp
        {
            get { return colorehaccp; }
            set { colorehaccp = value; OnPropertyChanged("ColoreHaccp"); }
        }

        private bool? localesanificare;
        /// <summary>
        /// Only deposits with this set to true, not null or false, are listed by
        /// RichiamoLavoriPulizia and RichiamoSanificazioni.
        /// </summary>
        public bool? LocaleSanificare
        {
            get { return localesanificare; }
            set { localesanificare = value; OnPropertyChanged("LocaleSanificare"); }
        }


        public string Error => null;

        /// <summary>
        /// IdAziende must be non-zero, and Codice and Descrizione non-empty; the other fields,
        /// including the length-limited ones, are not checked here. Example: IdAziende 3, Codice
        /// "D1" and Descrizione "" give null for "Codice" and "Campo obbligatorio" for
        /// "Descrizione", with IsValid false after either call.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string ris = null;
                // Zero, not null, marks a missing company, because IdAziende is a non-nullable
                // short.
                if (IdAziende == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAziende") ris = obbligatorio;
                }
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") ris = obbligatorio;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") ris = obbligatorio;
                }
                return ris;
            }
        }


    }

    /// <summary>
    /// periodo di utilizzo dei depositi
    /// </summary>
    public class Depositoperiodoutilizzo : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int iddeposito;

        /// <summary>
        /// Here IdDeposito is a plain int, unlike the nullable one on Deposito, so zero is the only
        /// unset value the indexer can test for.
        /// </summary>
        public int IdDeposito
        {
            get { return iddeposito; }
            set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }

        private DateTime datainizio;

        /// <summary>
        /// A non-nullable date, so a new instance holds default(DateTime), which equals
        /// DateTime.MinValue; the indexer reads that value as a date never set.
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        private DateTime datafine;

        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        public string Error => null;

        /// <summary>
        /// IdDeposito must be non-zero, and DataInizio and DataFine must each differ from
        /// DateTime.MinValue. Example: IdDeposito 5 with DataInizio set and DataFine untouched
        /// returns "Campo obbligatorio" for "DataFine" and null for "DataInizio", and IsValid is
        /// false either way.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string ris = null;
                if (IdDeposito == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDeposito") ris = obbligatorio;
                }
                if (DataInizio == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataInizio") ris = obbligatorio;
                }
                if (DataFine == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataFine") ris = obbligatorio;
                }
                return ris;
            }
        }

    }

    /// <summary>
    /// Temperature dei depositi
    /// </summary>
    public class Depositotemperature : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int iddeposito;

        public int IdDeposito
        {
            get { return iddeposito; }
            set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }
        private DateTime datarilevazionetemperatura;

        public DateTime DataRilevazioneTemperatura
        {
            get { return datarilevazionetemperatura; }
            set { datarilevazionetemperatura = value; OnPropertyChanged("DataRilevazioneTemperatura"); }
        }
        private TimeSpan? orarilevazionetemperatura;

        /// <summary>
        /// The time of day is kept apart from the date and may be null; the indexer does not
        /// require it.
        /// </summary>
        public TimeSpan? OraRilevazioneTemperatura
        {
            get { return orarilevazionetemperatura; }
            set { orarilevazionetemperatura = value; OnPropertyChanged("OraRilevazioneTemperatura"); }
        }
        private decimal? temperatura;
        /// <summary>
        /// CifreIntere(2) and CifreDecimali(2) are attached. A null temperature passes validation,
        /// since only the deposit and the date are required.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Temperatura
        {
            get { return temperatura; }
            set { temperatura = value; OnPropertyChanged("Temperatura"); }
        }

        private int? idtecnicofirma;

        /// <summary>
        /// The signing technician is held by Id, with SiglaTecnico and Tecnico as separate strings.
        /// Setting the Id does not update those two; each is assigned on its own.
        /// </summary>
        public int? IdTecnicoFirma
        {
            get { return idtecnicofirma; }
            set { idtecnicofirma = value; OnPropertyChanged("IdTecnicoFirma"); }
        }

        private string siglatecnico;

        public string SiglaTecnico
        {
            get { return siglatecnico; }
            set { siglatecnico = value; OnPropertyChanged("SiglaTecnico"); }
        }

        private string tecnico;

        public string Tecnico
        {
            get { return tecnico; }
            set { tecnico = value; OnPropertyChanged("Tecnico"); }
        }

        private bool? swmanutenzione;

        public bool? swManutenzione
        {
            get { return swmanutenzione; }
            set { swmanutenzione = value; OnPropertyChanged("swManutenzione"); }
        }

        /// <summary>
        /// A non-nullable auto-property, unlike the other switches. Setting it raises no
        /// OnPropertyChanged notice.
        /// </summary>
        public bool swSelezione { get; set; }

        public string Error => null;

        /// <summary>
        /// IdDeposito must be non-zero and DataRilevazioneTemperatura must differ from
        /// DateTime.MinValue. Time, temperature and technician are optional as far as this check
        /// goes.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string ris = null;
                if (IdDeposito == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDeposito") ris = obbligatorio;
                }
                if (DataRilevazioneTemperatura == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataRilevazioneTemperatura") ris = obbligatorio;
                }
                return ris;
            }
        }
    }

    /// <summary>
    /// Sanificazioni
    /// </summary>
    public class Depositosanificazioni : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int iddepositopulizie;

        /// <summary>
        /// IdDepositoPulizie is the only reference field in this class, and the indexer requires it
        /// to be non-zero.
        /// </summary>
        public int IdDepositoPulizie
        {
            get { return iddepositopulizie; }
            set { iddepositopulizie = value; OnPropertyChanged("IdDepositoPulizie"); }
        }

        private DateTime datasanificazione;

        public DateTime DataSanificazione
        {
            get { return datasanificazione; }
            set { datasanificazione = value; OnPropertyChanged("DataSanificazione"); }
        }

        private bool? swsanificazione;

        public bool? swSanificazione
        {
            get { return swsanificazione; }
            set { swsanificazione = value; OnPropertyChanged("swSanificazione"); }
        }

        private int? idtecnicofirma;

        public int? IdTecnicoFirma
        {
            get { return idtecnicofirma; }
            set { idtecnicofirma = value; OnPropertyChanged("IdTecnicoFirma"); }
        }

        private string siglatecnico;

        public string SiglaTecnico
        {
            get { return siglatecnico; }
            set { siglatecnico = value; OnPropertyChanged("SiglaTecnico"); }
        }

        private string tecnico;

        public string Tecnico
        {
            get { return tecnico; }
            set { tecnico = value; OnPropertyChanged("Tecnico"); }
        }

        public string Error => null;

        /// <summary>
        /// IdDepositoPulizie must be non-zero and DataSanificazione must differ from
        /// DateTime.MinValue. The switch and the technician fields may stay null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                var obbligatorio = "Campo obbligatorio";
                string ris = null;
                if (IdDepositoPulizie == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDepositoPulizie") ris = obbligatorio;
                }
                if (DataSanificazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataSanificazione") ris = obbligatorio;
                }
                return ris;
            }
        }
    }

    /// <summary>
    /// Stampa delle temperature
    /// </summary>
    public class Stampatemperature
    {
        /// <summary>
        /// A flat row for the temperature printout: one date and an optional time, then four
        /// property groups numbered 01 to 13 (Deposito, Temperatura, swManutenzione,
        /// swNoOperativo). Slot 05, for example, is Deposito05, Temperatura05, swManutenzione05 and
        /// swNoOperativo05.
        /// </summary>
        public DateTime DataRilevazioneTemperatura { get; set; }
        public TimeSpan? OraRilevazioneTemperatura { get; set; }
        /// <summary>
        /// An unnumbered switch, separate from the thirteen numbered swNoOperativo slots further
        /// down.
        /// </summary>
        public bool? swNoOperativo { get; set; }
        public bool? swManutenzione01 { get; set; }
        public bool? swManutenzione02 { get; set; }
        public bool? swManutenzione03 { get; set; }
        public bool? swManutenzione04 { get; set; }
        public bool? swManutenzione05 { get; set; }
        public bool? swManutenzione06 { get; set; }
        public bool? swManutenzione07 { get; set; }
        public bool? swManutenzione08 { get; set; }
        public bool? swManutenzione09 { get; set; }
        public bool? swManutenzione10 { get; set; }
        public bool? swManutenzione11 { get; set; }
        public bool? swManutenzione12 { get; set; }
        public bool? swManutenzione13 { get; set; }
        public string Deposito01 { get; set; }
        public string Deposito02 { get; set; }
        public string Deposito03 { get; set; }
        public string Deposito04 { get; set; }
        public string Deposito05 { get; set; }
        public string Deposito06 { get; set; }
        public string Deposito07 { get; set; }
        public string Deposito08 { get; set; }
        public string Deposito09 { get; set; }
        public string Deposito10 { get; set; }
        public string Deposito11 { get; set; }
        public string Deposito12 { get; set; }
        public string Deposito13 { get; set; }
        public decimal? Temperatura01 { get; set; }
        public decimal? Temperatura02 { get; set; }
        public decimal? Temperatura03 { get; set; }
        public decimal? Temperatura04 { get; set; }
        public decimal? Temperatura05 { get; set; }
        public decimal? Temperatura06 { get; set; }
        public decimal? Temperatura07 { get; set; }
        public decimal? Temperatura08 { get; set; }
        public decimal? Temperatura09 { get; set; }
        public decimal? Temperatura10 { get; set; }
        public decimal? Temperatura11 { get; set; }
        public decimal? Temperatura12 { get; set; }
        public decimal? Temperatura13 { get; set; }
        public bool? swNoOperativo01 { get; set; }
        public bool? swNoOperativo02 { get; set; }
        public bool? swNoOperativo03 { get; set; }
        public bool? swNoOperativo04 { get; set; }
        public bool? swNoOperativo05 { get; set; }
        public bool? swNoOperativo06 { get; set; }
        public bool? swNoOperativo07 { get; set; }
        public bool? swNoOperativo08 { get; set; }
        public bool? swNoOperativo09 { get; set; }
        public bool? swNoOperativo10 { get; set; }
        public bool? swNoOperativo11 { get; set; }
        public bool? swNoOperativo12 { get; set; }
        public bool? swNoOperativo13 { get; set; }
        public string Firma { get; set; }
    }

    /// <summary>
    /// dati dei tecnici
    /// </summary>
    public class Tecnici
    {
        /// <summary>
        /// Plain holder with no base class, no change notice and no validation.
        /// </summary>
        public int Id { get; set; }
        public string Sigla { get; set; }
        public string RagionprineVane { get; set; }
    }

    /// <summary>
    /// Quantita is the only non-nullable number, so it reads 0 rather than null when unset, while
    /// the other amounts may be null. The class computes none of its values; each one is set from
    /// outside.
    /// </summary>
    public class ArticoliFabbisognoDB
    {
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public decimal Quantita { get; set; }
        public decimal? Esistenza { get; set; }
        public decimal? MargineScorta { get; set; }
        public decimal? QuantitaFabbisogno { get; set; }
        public decimal? ValoreUnitario { get; set; }
        public decimal? Totale { get; set; }
    }
}
