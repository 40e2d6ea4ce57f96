/*
 * Declares the data objects for agricultural payroll: companies, employees with their employment
 * relations and payslips, monthly worked days and hours, company cost rows, quarterly DMAG day
 * counts, net pay rows, attendance entries with their codes, and a certificate record. Most
 * classes derive from Libreria.ZENRELORModel, and their hand-written setters store the value and
 * then call OnPropertyChanged with the property name; auto-properties and a few setters skip that
 * call. Derived figures are computed in getters on every read, never stored: GiorniAgricoli splits
 * hours into whole days at 7 hours per day, CostiAzienda prices those figures, and GiorniDMAG and
 * ListaNetti sum stored columns. No call order is required; a derived value reflects whatever its
 * inputs hold when it is read.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace FAgricoli.Model
{
    #region Aziende
    /// <summary>
    /// Company record built only from auto-properties, so changing a value raises no change
    /// notification even though the class derives from Libreria.ZENRELORModel.
    /// </summary>
    public class Aziende : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public string? CodiceFiscale { get; set; }
        public string? RagionprineVane { get; set; }
        /// <summary>
        /// global:: is required because inside FAgricoli.Model the name ListaNetti resolves to the
        /// ListaNetti class declared below, which hides the root ListaNetti namespace; the list
        /// itself may be null.
        /// </summary>
        public List<global::ListaNetti.Model.Conticorrenti>? LIban { get; set; }
        public string? CodiceSia { get; set; }
    }
    #endregion
    #region Dipendenti
    /// <summary>
    /// Employee row for bindable views. Subclasses ElencoDipendenti, GiorniDMAG, ElencoAssunzioni
    /// and ListaNetti add report columns on top of these fields and inherit the same notification
    /// behaviour.
    /// </summary>
    public class Dipendente : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Backing fields for the notifying properties below; writing a field directly skips
        /// OnPropertyChanged, so only the property setters should be used from outside.
        /// </summary>
        private int id;
        private int idrapportolavorovarianti;
        private string? ragionprinevane;
        private DateTime? datanascita;
        private string? codicefiscale;
        private string? stato;
        private DateTime dataassunzione;
        private int? giornateprevisteagricoli;
        private string? fagricoligruppo;
        private decimal? fagricoliimporto;
        private decimal? fagricoliimportostr;
        private bool? fagricoliswmensile;
        private ObservableCollection<GiorniAgricoli>? giorniagricoli;
        private ObservableCollection<GiustificativiAssenze>? giustificativiassenze;
        private int idanagrafica;
        private string? annotazioni;
        private AnagraficaEsportazione? anagraficaesportazione;
        private DateTime? datalicenziamento;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                // The notification is raised after the field is written, so a handler that reads
                // Id back already sees the new value; the same order holds for every notifying
                // setter in this file.
                OnPropertyChanged(nameof(Id));
            }
        }
        //referenza al rapporto di lavoro
        public int IdRapportoLavoroVarianti
        {
            get => idrapportolavorovarianti;
            set
            {
                idrapportolavorovarianti = value;
                OnPropertyChanged(nameof(IdRapportoLavoroVarianti));
            }
        }
        public string? RagionprineVane
        {
            get => ragionprinevane;
            set
            {
                ragionprinevane = value;
                OnPropertyChanged(nameof(RagionprineVane));
            }
        }
        public DateTime? DataNascita
        {
            get => datanascita;
            set
            {
                datanascita = value;
                OnPropertyChanged(nameof(DataNascita));
            }
        }
        public string? CodiceFiscale
        {
            get => codicefiscale;
            set
            {
                codicefiscale = value;
                OnPropertyChanged(nameof(CodiceFiscale));
            }
        }
        public string? Stato
        {
            get => stato;
            set
            {
                stato = value;
                OnPropertyChanged(nameof(Stato));
            }
        }
        /// <summary>
        /// Non-nullable, so an unset hiring date reads as DateTime.MinValue, unlike DataNascita and
        /// DataLicenziamento, which can hold null.
        /// </summary>
        public DateTime DataAssunzione
        {
            get => dataassunzione;
            set
            {
                dataassunzione = value;
                OnPropertyChanged(nameof(DataAssunzione));
            }
        }
        public int? GiornatePrevisteAgricoli
        {
            get => giornateprevisteagricoli;
            set
            {
                giornateprevisteagricoli = value;
                OnPropertyChanged(nameof(GiornatePrevisteAgricoli));
            }
        }
        /// <summary>
        /// The Libreria attribute attaches a limit of 20 as metadata only; the setter does not
        /// check the length and stores a longer string as given.
        /// </summary>
        [Libreria.LunghezzaMax(20)]
        public string? FAgricoliGruppo
        {
            get => fagricoligruppo;
            set
            {
                fagricoligruppo = value;
                OnPropertyChanged(nameof(FAgricoliGruppo));
            }
        }
        /// <summary>
        /// The digit attributes declare 3 integer and 2 decimal digits as metadata; the setter
        /// accepts any decimal, including null, without rounding.
        /// </summary>
        [Libreria.CifreDecimali(2)]
        [Libreria.CifreIntere(3)]
        public decimal? FAgricoliImporto
        {
            get => fagricoliimporto;
            set
            {
                fagricoliimporto = value;
                OnPropertyChanged(nameof(FAgricoliImporto));
            }
        }
        [Libreria.CifreDecimali(2)]
        [Libreria.CifreIntere(3)]
        public decimal? FAgricoliImportoStr
        {
            get => fagricoliimportostr;
            set
            {
                fagricoliimportostr = value;
                OnPropertyChanged(nameof(FAgricoliImportoStr));
            }
        }
        /// <summary>
        /// Three-state value: null, false and true can all be stored, and no default is set beyond
        /// null.
        /// </summary>
        public bool? FAgricoliswMensile
        {
            get => fagricoliswmensile;
            set
            {
                fagricoliswmensile = value;
                OnPropertyChanged(nameof(FAgricoliswMensile));
            }
        }
        /// <summary>
        /// Replacing the collection raises a notification for this property; adding or removing
        /// items is reported only by the ObservableCollection itself, not by Dipendente.
        /// </summary>
        public ObservableCollection<GiorniAgricoli>? GiorniAgricoli
        {
            get => giorniagricoli;
            set
            {
                giorniagricoli = value;
                OnPropertyChanged(nameof(GiorniAgricoli));
            }
        }
        public ObservableCollection<GiustificativiAssenze>? GiustificativiAssenze
        {
            get => giustificativiassenze;
            set
            {
                giustificativiassenze = value;
                OnPropertyChanged(nameof(GiustificativiAssenze));
            }
        }
        public int IdAnagrafica
        {
            get => idanagrafica;
            set
            {
                idanagrafica = value;
                OnPropertyChanged(nameof(IdAnagrafica));
            }
        }
        public string? Annotazioni
        {
            get => annotazioni;
            set
            {
                annotazioni = value;
                OnPropertyChanged(nameof(Annotazioni));
            }
        }
        /// <summary>
        /// Comune, ProgressivoAssunzione, CodiceAzienda and RapportiLavoroVarianti are
        /// auto-properties, so setting them raises no change notification, unlike the surrounding
        /// properties.
        /// </summary>
        public string? Comune { get; set; }
        public AnagraficaEsportazione? AnagraficaEsportazione
        {
            get => anagraficaesportazione;
            set
            {
                anagraficaesportazione = value;
                OnPropertyChanged(nameof(AnagraficaEsportazione));
            }
        }
        public int ProgressivoAssunzione { get; set; }
        public int CodiceAzienda { get; set; }
        /// <summary>
        /// Typed as IEnumerable, so consumers can only enumerate the relations; items cannot be
        /// added through this property.
        /// </summary>
        public IEnumerable<RapportiLavoroVarianti>? RapportiLavoroVarianti { get; set; }
        /// <summary>
        /// Null means no termination date is recorded; each RapportiLavoroVarianti carries its own
        /// DataLicenziamento, and nothing here keeps the two in step.
        /// </summary>
        public DateTime? DataLicenziamento
        {
            get => datalicenziamento;
            set
            {
                datalicenziamento = value;
                OnPropertyChanged(nameof(DataLicenziamento));
            }
        }
    }
    #endregion
    #region AnagraficaEsportazione
    /// <summary>
    /// Flat personal data used alongside an employee; nothing here checks that IdAnagrafica matches
    /// Dipendente.IdAnagrafica, and none of these auto-properties notify.
    /// </summary>
    public class AnagraficaEsportazione : Libreria.ZENRELORModel
    {
        public int IdAnagrafica { get; set; }
        public string? Cognome { get; set; }
        public string? Nome { get; set; }
        public string? Indirizzo { get; set; }
        public string? ComuneNascita { get; set; }
        public string? Iban { get; set; }
        public string? NumeroTelefono { get; set; }
        public string? StatoCivile { get; set; }
        public string? TipoPagamento { get; set; }
        public int? IdentificativoPresenze { get; set; }
        /// <summary>
        /// A byte? limits the stored value to 0-255 or null.
        /// </summary>
        public byte? TipoCBI { get; set; }
    }
    #endregion
    #region RapportiLavoroVarianti
    /// <summary>
    /// One employment relation with its dates, classification and payslips; DataAssunzione is
    /// required while both end dates may be null.
    /// </summary>
    public class RapportiLavoroVarianti : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public DateTime DataAssunzione { get; set; }
        public DateTime? DataTerminePrevista { get; set; }
        public DateTime? DataLicenziamento { get; set; }
        public string? Qualifica { get; set; }
        public string? Livello { get; set; }
        public string? CentroCosto { get; set; }
        public string? Mansioni { get; set; }
        public string? TipoAssunzione { get; set; }
        public int? NumeroGiorni { get; set; }
        public IEnumerable<Cedolino>? Cedolino { get; set; }
    }
    #endregion
    #region Cedolini
    /// <summary>
    /// Minimal payslip reference holding only its Id; the summary fields are in the separate
    /// Cedolini class.
    /// </summary>
    public class Cedolino : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
    }
    #endregion
    #region GiorniAgricoli
    /// <summary>
    /// Monthly worked time for one employment relation, keyed by Anno and Mese. Stored values
    /// notify on change, while GiorniRic and OreRic are recalculated from Giorni and Ore on every
    /// read.
    /// </summary>
    public class GiorniAgricoli : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Backing fields; Anno and Mese are non-nullable, so an unset row reads year 0 and month
        /// 0.
        /// </summary>
        private int id;
        private int idrapportolavorovarianti;
        private short anno;
        private byte mese;
        private byte? giorni;
        private decimal? ore;
        private decimal? orestraordinarie;
        private decimal? importo;
        private byte? giornidmag;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        //referenza al rapporto di lavoro
        public int IdRapportoLavoroVarianti
        {
            get => idrapportolavorovarianti;
            set
            {
                idrapportolavorovarianti = value;
                OnPropertyChanged(nameof(IdRapportoLavoroVarianti));
            }
        }
        /// <summary>
        /// Digit attributes are metadata only: the setters accept any short or byte, so Mese is not
        /// checked against 1-12 here.
        /// </summary>
        [Libreria.CifreIntere(4)]
        public short Anno
        {
            get => anno;
            set
            {
                anno = value;
                OnPropertyChanged(nameof(Anno));
            }
        }
        [Libreria.CifreIntere(2)]
        public byte Mese
        {
            get => mese;
            set
            {
                mese = value;
                OnPropertyChanged(nameof(Mese));
            }
        }
        [Libreria.CifreIntere(2)]
        public byte? Giorni
        {
            get => giorni;
            set
            {
                giorni = value;
                OnPropertyChanged(nameof(Giorni));
            }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? Ore
        {
            get => ore;
            set
            {
                ore = value;
                OnPropertyChanged(nameof(Ore));
            }
        }
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? OreStraordinarie
        {
            get => orestraordinarie;
            set
            {
                orestraordinarie = value;
                OnPropertyChanged(nameof(OreStraordinarie));
            }
        }
        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(2)]
        public decimal? Importo
        {
            get => importo;
            set
            {
                importo = value;
                OnPropertyChanged(nameof(Importo));
            }
        }
        /// <summary>
        /// Stored separately from Giorni and not used by GiorniRic or OreRic.
        /// </summary>
        [Libreria.CifreIntere(2)]
        public byte? GiorniDmag
        {
            get => giornidmag;
            set
            {
                giornidmag = value;
                OnPropertyChanged(nameof(GiorniDmag));
            }
        }
        /// <summary>
        /// Converts hours to whole days at 7 hours each and adds them to Giorni; integer truncation
        /// drops the remainder, so Giorni 10 and Ore 16.5 give 10 + (int)(16.5 / 7) = 10 + 2 = 12.
        /// Null Giorni and Ore give 0, so the nullable result is never actually null. Setting
        /// Giorni or Ore notifies only that property, not this one.
        /// </summary>
        public int? GiorniRic
        {
            get
            {
                int calcolo = 0;
                if (Giorni.HasValue) calcolo = Giorni.Value;
                if (Ore.HasValue) calcolo = calcolo + (int)(Ore.Value / 7);
                return calcolo;
            }
        }
        /// <summary>
        /// Returns the hours left after whole days: with Ore 16.5, 16.5 % 7 = 2.5 and the int cast
        /// drops the fraction, giving 2. Together with GiorniRic this splits Ore into days and
        /// residual hours, but a fractional hour appears in neither. Null Ore gives 0.
        /// </summary>
        public int? OreRic
        {
            get
            {
                int oreOrig = 7;
                // The null-forgiving operator only silences the compiler; the HasValue check
                // before it is what keeps the explicit decimal?-to-int cast from throwing on null.
                if (Ore.HasValue) return (int)(Ore % oreOrig)!;
                return 0;
            }
        }
    }
    #endregion
    #region GiustificativiAssenze
    /// <summary>
    /// Absence record spanning DataInizio to DataFine; the setters do not compare the two dates, so
    /// an end before the start is stored as given. Only the first three properties notify on
    /// change.
    /// </summary>
    public class GiustificativiAssenze : Libreria.ZENRELORModel
    {
        private DateTime datainizio;
        private DateTime datafine;
        private string? descrizione;
        public DateTime DataInizio
        {
            get => datainizio;
            set
            {
                datainizio = value;
                OnPropertyChanged(nameof(DataInizio));
            }
        }
        public DateTime DataFine
        {
            get => datafine;
            set
            {
                datafine = value;
                OnPropertyChanged(nameof(DataFine));
            }
        }
        public string? Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        public int ProgressivoAssunzione { get; set; }
        public int IdAnagrafica { get; set; }
        public int CodiceAzienda { get; set; }
        public string? Tipo { get; set; }
        public decimal? Ore { get; set; }
    }
    #endregion
    #region CostiAzienda
    /// <summary>
    /// Extends GiorniAgricoli so the cost getters can use the inherited Giorni, Ore,
    /// OreStraordinarie and Importo and the derived GiorniRic and OreRic. The rates and swMensile
    /// are plain auto-properties; every cost is computed on read and none is stored.
    /// </summary>
    public class CostiAzienda : GiorniAgricoli
    {
        public int ProgressivoAssunzione { get; set; }
        public string? RagionprineVane { get; set; }
        public string? Gruppo { get; set; }
        public string? Comune { get; set; }
        public decimal? ImportoMensile { get; set; }
        public decimal? ImportoStraordinario { get; set; }
        /// <summary>
        /// Compared with == true and != true below, so null behaves the same as false.
        /// </summary>
        public bool? swMensile { get; set; }
        /// <summary>
        /// ImportoMensile divided by 7 and rounded to 2 places, e.g. 50 gives 7.14; 0 when
        /// ImportoMensile is null, so the result is never null. CostoOrario repeats the division
        /// without rounding it first.
        /// </summary>
        public decimal? ImportoOrdinario 
        { 
            get
            {
                // Math.Round without a mode uses banker's rounding on decimal, so 0.125 becomes
                // 0.12 rather than 0.13.
                decimal calcolo = 0; if (ImportoMensile.HasValue) calcolo = Math.Round(ImportoMensile.Value / 7, 2);
                return calcolo;
            }
        }
        /// <summary>
        /// With swMensile true the whole ImportoMensile is the cost regardless of days, and the
        /// result is null when ImportoMensile is null. Otherwise ImportoMensile is multiplied by
        /// the day count GiorniRic: 50 × 12 = 600.00; a null ImportoMensile then gives 0.
        /// </summary>
        public decimal? CostoGG
        {
            get
            {
                decimal calcolo = 0;
                if (swMensile == true) return ImportoMensile;
                else
                {
                    if (ImportoMensile.HasValue && GiorniRic.HasValue) calcolo = Math.Round((decimal)(byte)GiorniRic * (decimal)ImportoMensile, 2);
                    return calcolo;
                }
            }
        }
        /// <summary>
        /// Prices the residual hours from OreRic at ImportoMensile / 7 per hour and rounds only the
        /// product: 50 / 7 × 2 = 14.2857… → 14.29. With swMensile true the result is 0, since
        /// CostoGG already returns the whole amount.
        /// </summary>
        public decimal? CostoOrario
        {
            get
            {
                decimal calcolo = 0;
                if (swMensile != true)
                {
                    if (ImportoMensile.HasValue && OreRic.HasValue) calcolo = Math.Round((decimal)ImportoMensile / 7 * (decimal)OreRic, 2);
                }
                return calcolo;
            }
        }
        /// <summary>
        /// Overtime cost as ImportoStraordinario times OreStraordinarie, forced to 0 when swMensile
        /// is true. The byte cast drops fractional hours, so 3.5 hours at 10 gives 3 × 10 = 30.00;
        /// a null rate or null hours also give 0.
        /// </summary>
        public decimal? CostoStraordinario
        {
            get
            {
                decimal calcolo = 0;
                if (swMensile != true)
                {
                    if (ImportoStraordinario.HasValue && OreStraordinarie.HasValue) calcolo = Math.Round((decimal)ImportoStraordinario * (decimal)(byte)OreStraordinarie, 2);
                }
                return calcolo;
            }
        }

        /// <summary>
        /// Sum of the three costs plus the inherited Importo, each counted as 0 when null. With the
        /// example values, 600.00 + 14.29 + 30.00 + Importo 20 = 664.29; in monthly mode the total
        /// is ImportoMensile + Importo. Each read recomputes all three cost getters.
        /// </summary>
        public decimal? CostoTotale
        {
            get
            {
                decimal calcolo = 0;
                if (CostoGG.HasValue) calcolo = calcolo + (decimal)CostoGG;
                if (CostoOrario.HasValue) calcolo = calcolo + (decimal)CostoOrario;
                if (CostoStraordinario.HasValue) calcolo = calcolo + (decimal)CostoStraordinario;
                if (Importo.HasValue) calcolo = calcolo + (decimal)Importo;
                return calcolo;
            }
        }
    }
    #endregion
    #region ElencoDipendenti
    /// <summary>
    /// Employee list row adding Localita and Telefono, both auto-properties without change
    /// notification.
    /// </summary>
    public class ElencoDipendenti : Dipendente
    {
        public string? Localita { get; set; }
        public string? Telefono { get; set; }
    }
    #endregion
    #region GiorniDMAG
    /// <summary>
    /// One row per employee with twelve monthly day counts and four quarter totals computed from
    /// them on every read; the month setters raise no notification for the month or its quarter.
    /// </summary>
    public class GiorniDMAG : Dipendente
    {
        public byte Mese01 { get; set; }
        public byte Mese02 { get; set; }
        public byte Mese03 { get; set; }
        /// <summary>
        /// Adds the three months of the first quarter as bytes; three counts of at most 31 each sum
        /// to at most 93, within byte range. The other quarters repeat this pattern on their own
        /// months.
        /// </summary>
        public byte Trimestre1
        {
            get
            {
                byte calcolo = 0;
                calcolo += Mese01;
                calcolo += Mese02;
                calcolo += Mese03;
                return calcolo;
            }
        }
        public byte Mese04 { get; set; }
        public byte Mese05 { get; set; }
        public byte Mese06 { get; set; }
        public byte Trimestre2
        {
            get
            {
                byte calcolo = 0;
                calcolo += Mese04;
                calcolo += Mese05;
                calcolo += Mese06;
                return calcolo;
            }
        }
        public byte Mese07 { get; set; }
        public byte Mese08 { get; set; }
        public byte Mese09 { get; set; }
        public byte Trimestre3
        {
            get
            {
                byte calcolo = 0;
                calcolo += Mese07;
                calcolo += Mese08;
                calcolo += Mese09;
                return calcolo;
            }
        }
        public byte Mese10 { get; set; }
        public byte Mese11 { get; set; }
        public byte Mese12 { get; set; }
        public byte Trimestre4
        {
            get
            {
                byte calcolo = 0;
                calcolo += Mese10;
                calcolo += Mese11;
                calcolo += Mese12;
                return calcolo;
            }
        }
        /// <summary>
        /// Stored values, unlike the computed getters of the same names in GiorniAgricoli;
        /// GiorniRic is a short, wider than the byte month columns.
        /// </summary>
        public short GiorniRic {  get; set; }
        public byte OreRic { get; set; }
    }
    #endregion
    #region ElencoAssunzioni
    /// <summary>
    /// Hiring list row with three day counts as plain stored shorts; GiorniEffettivi is not
    /// computed from the other two here.
    /// </summary>
    public class ElencoAssunzioni : Dipendente
    {
        public short GiorniAssunzione { get; set; }
        public short GiorniDmag { get; set; }
        public short GiorniEffettivi { get; set; }
    }
    #endregion
    #region Cedolini
    /// <summary>
    /// Payslip summary keyed by ProgressivoAssunzione, IdAnagrafica and CodiceAzienda, the same
    /// three keys GiustificativiAssenze carries; Straordinario and Maggiorazione are held as text,
    /// not numbers.
    /// </summary>
    public class Cedolini : Libreria.ZENRELORModel
    {
        public int ProgressivoAssunzione { get; set; }
        public int IdAnagrafica { get; set; }
        public int CodiceAzienda { get; set; }
        public decimal? GiorniLavorati { get; set; }
        public string? Straordinario { get; set; }
        public string? Maggiorazione { get; set; }
    }
    #endregion
    #region ListaNetti
    /// <summary>
    /// Net pay row on top of Dipendente; because its name matches the root ListaNetti namespace,
    /// other types in this namespace reach that namespace only through global::.
    /// </summary>
    public class ListaNetti : Dipendente
    {
        public decimal Netto1 { get; set; }
        public decimal Netto2 { get; set; }
        public decimal NettoCedolino { get; set; }
        public decimal Assegno1 { get; set; }
        public decimal Assegno2 { get; set; }
        /// <summary>
        /// Recomputed on read as Netto1 + Netto2; NettoCedolino is not part of this sum, so 800 +
        /// 200 gives 1000 whatever NettoCedolino holds.
        /// </summary>
        public decimal TotaleNetto
        {
            get
            {
                decimal totale = 0;
                totale = totale + Netto1;
                totale = totale + Netto2;
                return totale;
            }
        }
        /// <summary>
        /// Assegno1 + Assegno2, computed the same way and independent of TotaleNetto.
        /// </summary>
        public decimal TotaleAssegno
        {
            get
            {
                decimal totale = 0;
                totale = totale + Assegno1;
                totale = totale + Assegno2;
                return totale;
            }
        }
    }
    #endregion
    #region ParametriListaNetti
    /// <summary>
    /// Holds a byte NumeroAssegno limited to 0-255, an account of the ListaNetti Conticorrenti type
    /// reached through global::, and a non-nullable DataValuta that reads as DateTime.MinValue when
    /// unset.
    /// </summary>
    public class ParametriListaNetti : Libreria.ZENRELORModel
    {
        public byte NumeroAssegno { get; set; }
        public global::ListaNetti.Model.Conticorrenti? Iban { get; set; }
        public DateTime DataValuta { get; set; }
    }
    #endregion
    #region Esportazioni
    public class FAgricoli
    {
    }
    #endregion

    #region PresenzeImport
    /// <summary>
    /// Groups an employee with one attendance entry and bridator codes for import; these setters do not
    /// raise change notification.
    /// </summary>
    public class PresenzeImport
    {
        /// <summary>
        /// Declared non-nullable but without an initializer, so each of these fields reads as null
        /// until its setter runs; callers must assign them before reading.
        /// </summary>
        private Model.Dipendente dipendente;
        private Model.Presenze presenzadettaglio;
        ObservableCollection<Model.PresenzeGestioneCodici> presenzecodici;

        /// <summary>
        /// Dati dipendente
        /// </summary>
        public Model.Dipendente Dipendente
        {
            get
            {
                return dipendente;
            }

            set
            {
                dipendente = value;
            }
        }
        public Model.Presenze PresenzaDettaglio
        {
            get
            {
                return presenzadettaglio;
            }

            set
            {
                presenzadettaglio = value;
            }
        }
        public ObservableCollection<Model.PresenzeGestioneCodici> PresenzeCodici
        {
            get
            {
                return presenzecodici;
            }

            set
            {
                presenzecodici = value;
            }
        }

        /// <summary>
        /// ID di riferimento per il cedolino di riferimento
        /// </summary>
        public Int32 IdCedolino { get; set; }
    }
    #endregion

    #region Presenze
    /// <summary>
    /// One attendance entry for a date of an employment relation, holding the ordinary value in
    /// Valore and the coded values in PresenzeGestioneCodici. All properties notify except
    /// TipoPresenze and swIsEnabledOrdinarie.
    /// </summary>
    public class Presenze : Libreria.ZENRELORModel
    {
        private int id;
        private int idrapportilavoro;
        private DateTime data;
        private string? giorno;
        private decimal valore;
        private decimal valoreappoggio;
        private int? idcedolini;
        private int? idcommesse;
        ObservableCollection<PresenzeGestioneCodici>? presenzegestionecodici;
        private Byte? tipopresenze;
        private bool swisenabledordinarie;

        /// <summary>
        /// ID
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
                OnPropertyChanged(nameof(Id));
            }
        }
        /// <summary>
        /// Id del rapporto di lavoro
        /// </summary>
        public Int32 IdRapportiLavoro
        {
            get
            {
                return idrapportilavoro;
            }
            set
            {
                idrapportilavoro = value;
                OnPropertyChanged(nameof(IdRapportiLavoro));
            }
        }
        /// <summary>
        /// Data di riferimento
        /// </summary>
        public DateTime Data
        {
            get
            {
                return data;
            }
            set
            {
                data = value;
                OnPropertyChanged(nameof(Data));
            }
        }
        /// <summary>
        /// Giorno di riferimento
        /// </summary>
        public String? Giorno
        {
            get
            {
                return giorno;
            }
            set
            {
                giorno = value;
                OnPropertyChanged(nameof(Giorno));
            }
        }
        /// <summary>
        /// Ore ordinarie
        /// </summary>
        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public decimal Valore
        {
            // The attributes above declare 2 integer and 2 decimal digits as metadata; this setter
            // stores any decimal without checking.
            get
            {
                return valore;
            }
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }
        /// <summary>
        /// Variabile di appoggio per lo stacco del totale assegnato alla variabile principale "Valore"
        /// </summary>
        public decimal ValoreAppoggio
        {
            get
            {
                return valoreappoggio;
            }
            set
            {
                valoreappoggio = value;
                OnPropertyChanged(nameof(ValoreAppoggio));
            }
        }
        /// <summary>
        /// Id del rapporto di lavoro per identificare il cedolino associato
        /// </summary>
        public int? IdCedolini
        {
            get
            {
                return idcedolini;
            }
            set
            {
                idcedolini = value;
                OnPropertyChanged(nameof(IdCedolini));
            }
        }
        /// <summary>
        /// Id della commessa associata
        /// </summary>
        public int? IdCommesse
        {
            get
            {
                return idcommesse;
            }
            set
            {
                idcommesse = value;
                OnPropertyChanged(nameof(IdCommesse));
            }
        }
        /// <summary>
        /// Replacing the list notifies here; edits to an item are reported by that
        /// PresenzeGestioneCodici through its own setters.
        /// </summary>
        public ObservableCollection<PresenzeGestioneCodici>? PresenzeGestioneCodici
        {
            get
            {
                return presenzegestionecodici;
            }
            set
            {
                presenzegestionecodici = value;
                OnPropertyChanged(nameof(PresenzeGestioneCodici));
            }
        }
        public byte? TipoPresenze
        {
            get
            {
                return tipopresenze;
            }
            // Stores the value without calling OnPropertyChanged, so a change here is silent, as
            // it is for swIsEnabledOrdinarie.
            set { tipopresenze = value; }
        }
        public bool swIsEnabledOrdinarie
        {
            get
            {
                return swisenabledordinarie;
            }
            set
            {
                swisenabledordinarie = value;
            }
        }
    }
    #endregion
    #region PresenzeGestioneCodici
    /// <summary>
    /// One attendance code with bridator value, plus the list of codes available to choose from.
    /// </summary>
    public class PresenzeGestioneCodici : Libreria.ZENRELORModel
    {
        private int id;
        /// <summary>
        /// The selected code; nothing here checks that it is one of the entries in CodiciPresenze.
        /// </summary>
        private Presenzecodici? codicepresenza;
        private decimal valore;
        private ObservableCollection<Presenzecodici>? codicipresenze;

        /// <summary>
        /// ID
        /// </summary>
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        /// <summary>
        /// Codice della presenza
        /// </summary>
        public Presenzecodici? CodicePresenza
        {
            get => codicepresenza;
            set
            {
                codicepresenza = value;
                OnPropertyChanged(nameof(CodicePresenza));
            }
        }
        /// <summary>
        /// Valore
        /// </summary>
        public Decimal Valore
        {
            // Value of this code for the entry; unlike Presenze.Valore it carries no digit
            // attributes.
            get => valore;
            set
            {
                valore = value;
                OnPropertyChanged(nameof(Valore));
            }
        }
        /// <summary>
        /// Codici presenze
        /// </summary>
        public ObservableCollection<Presenzecodici>? CodiciPresenze
        {
            get => codicipresenze;
            set
            {
                codicipresenze = value;
                OnPropertyChanged(nameof(CodiciPresenze));
            }
        }
    }
    #endregion
    #region PresenzeCodici
    /// <summary>
    /// Attendance code definition. Codice, Descrizione and TipoEventoCollegato carry length limits
    /// of 4, 30 and 1 through Libreria.LunghezzaMax, which the setters do not enforce; every
    /// property notifies on change.
    /// </summary>
    public class Presenzecodici : Libreria.ZENRELORModel
    {
        private int id;
        private string? codice;
        private string? descrizione;
        private bool swinputore;
        private Boolean? swstampalibrounico;
        private Boolean? swesclusioneggretribuiti;
        private Boolean? swesclusioneggfiscali;
        private Byte tipo;
        private string? tipoeventocollegato;

        public Int32 Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        [Libreria.LunghezzaMax(4)]
        public String? Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }
        [Libreria.LunghezzaMax(30)]
        public String? Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        /// <summary>
        /// Non-nullable, so it is always true or false, whereas the three flags below also allow
        /// null.
        /// </summary>
        public Boolean swInputOre
        {
            get
            {
                return swinputore;
            }
            set
            {
                swinputore = value;
                OnPropertyChanged(nameof(swInputOre));
            }
        }
        public Boolean? swStampaLibroUnico
        {
            get
            {
                return swstampalibrounico;
            }
            set
            {
                swstampalibrounico = value;
                OnPropertyChanged(nameof(swStampaLibroUnico));
            }
        }
        public Boolean? swEsclusioneGGRetribuiti
        {
            get
            {
                return swesclusioneggretribuiti;
            }
            set
            {
                swesclusioneggretribuiti = value;
                OnPropertyChanged(nameof(swEsclusioneGGRetribuiti));
            }
        }
        public Boolean? swEsclusioneGGFiscali
        {
            get
            {
                return swesclusioneggfiscali;
            }
            set
            {
                swesclusioneggfiscali = value;
                OnPropertyChanged(nameof(swEsclusioneGGFiscali));
            }
        }
        /// <summary>
        /// Tipologia del codice di riferimento inserito
        /// 0 - Codici solo di presenza
        /// 1 - Codici di tipologia0 + commessa
        /// 2 - Codici di tipologia0 + sede
        /// </summary>
        public Byte Tipo
        {
            get
            {
                return tipo;
            }
            // The setter accepts any byte; values outside the three listed types are stored as
            // given.
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }
        /// <summary>
        /// Campo di museo in quanto limita a 1 carattere, ma non è d'interesso per nessuna delle applicazioni
        /// </summary>
        [Libreria.LunghezzaMax(1)]
        public String? TipoEventoCollegato
        {
            get
            {
                return tipoeventocollegato;
            }
            set
            {
                tipoeventocollegato = value;
                OnPropertyChanged(nameof(TipoEventoCollegato));
            }
        }
    }
    #endregion
    #region Certificazione

    /// <summary>
    /// Certificate record joining company and employee fields: the dates are held as ready-made
    /// text, while GiornateLavorate stays decimal and DataStampa a DateTime. It does not derive
    /// from Libreria.ZENRELORModel and raises no change notification.
    /// </summary>
    public class Certificazione
    {
        public string? RagionprineVaneAzienda { get; set; }
        public string? LocalitaAzienda { get; set; }
        public string? AttivitaAzienda { get; set; }
        public string? RagionprineVaneDipendente { get; set; }
        public string? LuogoNascitaDipendente { get; set; }
        public string? DataNascitaDipendente { get; set; }
        public string? LocalitaDipendente { get; set; }
        public string? CodiceFiscaleDipendente { get; set; }
        public string? DataAssunzioneDipendente { get; set; }
        public string? DataLicenziamentoDipendente { get; set; }
        public string? MansioniDipendente { get; set; }
        public string? QualificaLivelloDipendente { get; set; }
        public decimal GiornateLavorate { get; set; }
        public DateTime DataStampa { get; set; }
    }
    #endregion
}
