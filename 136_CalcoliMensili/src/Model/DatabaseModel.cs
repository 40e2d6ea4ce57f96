/*
 * Defines change-notifying data classes for payroll records: amounts from a 730 tax settlement per
 * employment and year, extra monthly items with links to related records, job qualifications,
 * links between qualifications and withholdings, and payslip types. Each public property wraps a
 * private field, and its setter stores the value and then calls OnPropertyChanged with that
 * property's own name, so any listener on the ZENRELORModel base hears about each assignment. The
 * LunghezzaMax, CifreIntere and CifreDecimali attributes mark length and digit limits, but no
 * setter checks them. Only Cedolinitipi adds logic: month and year views over integers split by
 * division by 100, a constructor default, and IDataErrorInfo validation of two required fields.
 */
using Libreria;
using System;
using System.ComponentModel;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata;
using System.Text.Json;
using System.Text.Json.Serialization;
using System.Text.Json.Nodes;
using Main;
using ConsolidamentoCedolini.Model;
using GestioneAnagrafica.Model;
using LibreriaPaghe.Model;
using CalcoliMensili.Model;

namespace CalcoliMensili.Model
{
    #region generato automaticamente
    /// <summary>
    /// Model della tabella rapportilavoro730
    /// </summary>
    public class Rapportilavoro730 : ZENRELORModel
    {
        /// <summary>
        /// Each private field backs exactly one public property. Writing to a field directly from
        /// inside the class skips OnPropertyChanged, so code in this class should assign through
        /// the property when listeners must see the change.
        /// </summary>
        private int id;
        /// <summary>
        /// The class does not check IdRapportoLavoro and Anno against each other, so two instances
        /// can hold the same pair.
        /// </summary>
        private int idrapportolavoro;
        private int anno;
        /// <summary>
        /// The amount fields are nullable, so null (nothing supplied) stays distinct from an
        /// explicit 0. Code that sums them has to decide what null counts as.
        /// </summary>
        private int? irpefdatrattenere;
        private int? irpefdatrattenereconiuge;
        private int? irpefdarimborsare;
        private int? irpefdarimborsareconiuge;
        /// <summary>
        /// The regional surcharge codes are held as nullable ints. The municipal codes from
        /// codaddizcomunaledatrattenere onward are nullable strings, so the two kinds of code
        /// cannot be compared or swapped without converting one.
        /// </summary>
        private int? codaddizregionaledatrattenere;
        private int? addizregionaledatrattenere;
        private int? codaddizregionaledatrattenereconiuge;
        private int? addizregionaledatrattenereconiuge;
        private int? codaddizregionaledarimborsare;
        private int? addizregionaledarimborsare;
        private int? codaddizregionaledarimborsareconiuge;
        private int? addizregionaledarimborsareconiuge;
        private string? codaddizcomunaledatrattenere;
        private int? addizcomunaledatrattenere;
        private string? codaddizcomunaledatrattenereconiuge;
        private int? addizcomunaledatrattenereconiuge;
        private string? codaddizcomunaledarimborsare;
        private int? addizcomunaledarimborsare;
        private string? codaddizcomunaledarimborsareconiuge;
        private int? addizcomunaledarimborsareconiuge;
        /// <summary>
        /// The first and second instalments are separate fields, each with its own spouse
        /// counterpart. Nothing here ties them to NumeroRate or adds them up.
        /// </summary>
        private int? primarataacconto;
        private int? primarataaccontoconiuge;
        private int? secondarataacconto;
        private int? secondarataaccontoconiuge;
        private int? accontotassazioneseparata;
        private int? accontotassazioneseparataconiuge;
        private string? codaccontocomunaledatrattenere;
        private int? accontocomunaledatrattenere;
        private string? codaccontocomunaledatrattenereconiuge;
        private int? accontocomunaledatrattenereconiuge;
        private int? impostasoststraordinario;
        private int? impostasoststraordinarioconiuge;
        /// <summary>
        /// These three fields carry no limit attributes. Whatever value is assigned is kept as
        /// given.
        /// </summary>
        private int? idcaaf;
        private DateTime? dataricezionemodello;
        private int? numerorate;

        /// <summary>
        /// No setter in this file compares the new value with the old one. Assigning the same Id
        /// again still raises a change notification.
        /// </summary>
        public int Id
        {
            get
            {
                return (id);
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public int IdRapportoLavoro
        {
            get
            {
                return (idrapportolavoro);
            }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged(nameof(IdRapportoLavoro));
            }
        }
        public int Anno
        {
            get
            {
                return (anno);
            }
            set
            {
                anno = value;
                OnPropertyChanged(nameof(Anno));
            }
        }
        /// <summary>
        /// The setter does not check CifreIntere(5). A value such as 123456, which has six digits,
        /// is stored unchanged, and only code that reads the attribute can reject it.
        /// </summary>
        [CifreIntere(5)]
        public int? IrpefDaTrattenere
        {
            get
            {
                return (irpefdatrattenere);
            }
            set
            {
                irpefdatrattenere = value;
                OnPropertyChanged(nameof(IrpefDaTrattenere));
            }
        }
        /// <summary>
        /// Each amount has a Coniuge twin with the same attribute and the same setter pattern. Any
        /// change to one side of a pair usually has to be repeated on the other to keep them
        /// matching.
        /// </summary>
        [CifreIntere(5)]
        public int? IrpefDaTrattenereConiuge
        {
            get
            {
                return (irpefdatrattenereconiuge);
            }
            set
            {
                irpefdatrattenereconiuge = value;
                OnPropertyChanged(nameof(IrpefDaTrattenereConiuge));
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsare
        {
            get
            {
                return (irpefdarimborsare);
            }
            set
            {
                irpefdarimborsare = value;
                OnPropertyChanged(nameof(IrpefDaRimborsare));
            }
        }
        [CifreIntere(5)]
        public int? IrpefDaRimborsareConiuge
        {
            get
            {
                return (irpefdarimborsareconiuge);
            }
            set
            {
                irpefdarimborsareconiuge = value;
                OnPropertyChanged(nameof(IrpefDaRimborsareConiuge));
            }
        }
        /// <summary>
        /// The code is typed as a number limited to two integer digits, unlike the municipal codes,
        /// which are strings of up to four characters.
        /// </summary>
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaTrattenere
        {
            get
            {
                return (codaddizregionaledatrattenere);
            }
            set
            {
                codaddizregionaledatrattenere = value;
                OnPropertyChanged(nameof(CodAddizRegionaleDaTrattenere));
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaTrattenere
        {
            get
            {
                return (addizregionaledatrattenere);
            }
            set
            {
                addizregionaledatrattenere = value;
                OnPropertyChanged(nameof(AddizRegionaleDaTrattenere));
            }
        }
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaTrattenereConiuge
        {
            get
            {
                return (codaddizregionaledatrattenereconiuge);
            }
            set
            {
                codaddizregionaledatrattenereconiuge = value;
                OnPropertyChanged(nameof(CodAddizRegionaleDaTrattenereConiuge));
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaTrattenereConiuge
        {
            get
            {
                return (addizregionaledatrattenereconiuge);
            }
            set
            {
                addizregionaledatrattenereconiuge = value;
                OnPropertyChanged(nameof(AddizRegionaleDaTrattenereConiuge));
            }
        }
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaRimborsare
        {
            get
            {
                return (codaddizregionaledarimborsare);
            }
            set
            {
                codaddizregionaledarimborsare = value;
                OnPropertyChanged(nameof(CodAddizRegionaleDaRimborsare));
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsare
        {
            get
            {
                return (addizregionaledarimborsare);
            }
            set
            {
                addizregionaledarimborsare = value;
                OnPropertyChanged(nameof(AddizRegionaleDaRimborsare));
            }
        }
        [CifreIntere(2)]
        public int? CodAddizRegionaleDaRimborsareConiuge
        {
            get
            {
                return (codaddizregionaledarimborsareconiuge);
            }
            set
            {
                codaddizregionaledarimborsareconiuge = value;
                OnPropertyChanged(nameof(CodAddizRegionaleDaRimborsareConiuge));
            }
        }
        [CifreIntere(5)]
        public int? AddizRegionaleDaRimborsareConiuge
        {
            get
            {
                return (addizregionaledarimborsareconiuge);
            }
            set
            {
                addizregionaledarimborsareconiuge = value;
                OnPropertyChanged(nameof(AddizRegionaleDaRimborsareConiuge));
            }
        }
        /// <summary>
        /// The setter does not enforce LunghezzaMax(4). It accepts null, an empty string or a
        /// longer string as given.
        /// </summary>
        [LunghezzaMax(4)]
        public string? CodAddizComunaleDaTrattenere
        {
            get
            {
                return (codaddizcomunaledatrattenere);
            }
            set
            {
                codaddizcomunaledatrattenere = value;
                OnPropertyChanged(nameof(CodAddizComunaleDaTrattenere));
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaTrattenere
        {
            get
            {
                return (addizcomunaledatrattenere);
            }
            set
            {
                addizcomunaledatrattenere = value;
                OnPropertyChanged(nameof(AddizComunaleDaTrattenere));
            }
        }
        [LunghezzaMax(4)]
        public string? CodAddizComunaleDaTrattenereConiuge
        {
            get
            {
                return (codaddizcomunaledatrattenereconiuge);
            }
            set
            {
                codaddizcomunaledatrattenereconiuge = value;
                OnPropertyChanged(nameof(CodAddizComunaleDaTrattenereConiuge));
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaTrattenereConiuge
        {
            get
            {
                return (addizcomunaledatrattenereconiuge);
            }
            set
            {
                addizcomunaledatrattenereconiuge = value;
                OnPropertyChanged(nameof(AddizComunaleDaTrattenereConiuge));
            }
        }
        [LunghezzaMax(4)]
        public string? CodAddizComunaleDaRimborsare
        {
            get
            {
                return (codaddizcomunaledarimborsare);
            }
            set
            {
                codaddizcomunaledarimborsare = value;
                OnPropertyChanged(nameof(CodAddizComunaleDaRimborsare));
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsare
        {
            get
            {
                return (addizcomunaledarimborsare);
            }
            set
            {
                addizcomunaledarimborsare = value;
                OnPropertyChanged(nameof(AddizComunaleDaRimborsare));
            }
        }
        [LunghezzaMax(4)]
        public string? CodAddizComunaleDaRimborsareConiuge
        {
            get
            {
                return (codaddizcomunaledarimborsareconiuge);
            }
            set
            {
                codaddizcomunaledarimborsareconiuge = value;
                OnPropertyChanged(nameof(CodAddizComunaleDaRimborsareConiuge));
            }
        }
        [CifreIntere(5)]
        public int? AddizComunaleDaRimborsareConiuge
        {
            get
            {
                return (addizcomunaledarimborsareconiuge);
            }
            set
            {
                addizcomunaledarimborsareconiuge = value;
                OnPropertyChanged(nameof(AddizComunaleDaRimborsareConiuge));
            }
        }
        /// <summary>
        /// The instalment amounts use the same five-digit attribute as the other amounts, and null
        /// means no amount was set.
        /// </summary>
        [CifreIntere(5)]
        public int? PrimaRataAcconto
        {
            get
            {
                return (primarataacconto);
            }
            set
            {
                primarataacconto = value;
                OnPropertyChanged(nameof(PrimaRataAcconto));
            }
        }
        [CifreIntere(5)]
        public int? PrimaRataAccontoConiuge
        {
            get
            {
                return (primarataaccontoconiuge);
            }
            set
            {
                primarataaccontoconiuge = value;
                OnPropertyChanged(nameof(PrimaRataAccontoConiuge));
            }
        }
        [CifreIntere(5)]
        public int? SecondaRataAcconto
        {
            get
            {
                return (secondarataacconto);
            }
            set
            {
                secondarataacconto = value;
                OnPropertyChanged(nameof(SecondaRataAcconto));
            }
        }
        [CifreIntere(5)]
        public int? SecondaRataAccontoConiuge
        {
            get
            {
                return (secondarataaccontoconiuge);
            }
            set
            {
                secondarataaccontoconiuge = value;
                OnPropertyChanged(nameof(SecondaRataAccontoConiuge));
            }
        }
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparata
        {
            get
            {
                return (accontotassazioneseparata);
            }
            set
            {
                accontotassazioneseparata = value;
                OnPropertyChanged(nameof(AccontoTassazioneSeparata));
            }
        }
        [CifreIntere(5)]
        public int? AccontoTassazioneSeparataConiuge
        {
            get
            {
                return (accontotassazioneseparataconiuge);
            }
            set
            {
                accontotassazioneseparataconiuge = value;
                OnPropertyChanged(nameof(AccontoTassazioneSeparataConiuge));
            }
        }
        [LunghezzaMax(4)]
        public string? CodAccontoComunaleDaTrattenere
        {
            get
            {
                return (codaccontocomunaledatrattenere);
            }
            set
            {
                codaccontocomunaledatrattenere = value;
                OnPropertyChanged(nameof(CodAccontoComunaleDaTrattenere));
            }
        }
        [CifreIntere(5)]
        public int? AccontoComunaleDaTrattenere
        {
            get
            {
                return (accontocomunaledatrattenere);
            }
            set
            {
                accontocomunaledatrattenere = value;
                OnPropertyChanged(nameof(AccontoComunaleDaTrattenere));
            }
        }
        [LunghezzaMax(4)]
        public string? CodAccontoComunaleDaTrattenereConiuge
        {
            get
            {
                return (codaccontocomunaledatrattenereconiuge);
            }
            set
            {
                codaccontocomunaledatrattenereconiuge = value;
                OnPropertyChanged(nameof(CodAccontoComunaleDaTrattenereConiuge));
            }
        }
        [CifreIntere(5)]
        public int? AccontoComunaleDaTrattenereConiuge
        {
            get
            {
                return (accontocomunaledatrattenereconiuge);
            }
            set
            {
                accontocomunaledatrattenereconiuge = value;
                OnPropertyChanged(nameof(AccontoComunaleDaTrattenereConiuge));
            }
        }
        /// <summary>
        /// This amount follows the same nullable, five-digit, twin-with-Coniuge layout as the other
        /// tax amounts.
        /// </summary>
        [CifreIntere(5)]
        public int? ImpostaSostStraordinario
        {
            get
            {
                return (impostasoststraordinario);
            }
            set
            {
                impostasoststraordinario = value;
                OnPropertyChanged(nameof(ImpostaSostStraordinario));
            }
        }
        [CifreIntere(5)]
        public int? ImpostaSostStraordinarioConiuge
        {
            get
            {
                return (impostasoststraordinarioconiuge);
            }
            set
            {
                impostasoststraordinarioconiuge = value;
                OnPropertyChanged(nameof(ImpostaSostStraordinarioConiuge));
            }
        }
        /// <summary>
        /// Only the integer key is held here. The class keeps no reference to a related object, so
        /// nothing updates when that object changes.
        /// </summary>
        public int? IdCaaf
        {
            get
            {
                return (idcaaf);
            }
            set
            {
                idcaaf = value;
                OnPropertyChanged(nameof(IdCaaf));
            }
        }
        /// <summary>
        /// The value is stored as given, including any time of day and DateTimeKind. Code that
        /// compares it only by day has to strip the time part itself.
        /// </summary>
        public DateTime? DataRicezioneModello
        {
            get
            {
                return (dataricezionemodello);
            }
            set
            {
                dataricezionemodello = value;
                OnPropertyChanged(nameof(DataRicezioneModello));
            }
        }
        /// <summary>
        /// No attribute or check applies here, so zero, negative values or null are all stored as
        /// given.
        /// </summary>
        public int? NumeroRate
        {
            get
            {
                return (numerorate);
            }
            set
            {
                numerorate = value;
                OnPropertyChanged(nameof(NumeroRate));
            }
        }
    }

    /// <summary>
    /// Model della tabella rapportilavoroinfoagg
    /// </summary>
    public class Rapportilavoroinfoagg : ZENRELORModel
    {
        /// <summary>
        /// The class keeps both a numeric key (idrapportilavorovarianti) and object references
        /// (qualifica, variante, rapporto, anagrafica, contratto). The two kinds are held
        /// independently.
        /// </summary>
        private int id;
        private int idrapportilavorovarianti;
        /// <summary>
        /// AnnoMese and AnnoMeseDm are separate integers. No code in this class derives one from
        /// the other.
        /// </summary>
        private int annomese;
        private string? causale;
        /// <summary>
        /// Imponibile is a nullable int, while Importo is a non-nullable decimal. A new instance
        /// therefore has Importo 0m but Imponibile null.
        /// </summary>
        private int? imponibile;
        private decimal importo;
        private string? identificativo;
        private int annomesedm;
        /// <summary>
        /// The reference fields are declared without ? and have no initializer, so each holds null
        /// on a new instance until something assigns it.
        /// </summary>
        private Qualifiche qualifica;
        private Rapportilavorovarianti variante;
        private Rapportilavoro rapporto;
        private Anagrafica anagrafica;
        private Contratti contratto;
        public int Id
        {
            get
            {
                return (id);
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        /// <summary>
        /// Setting this key does not change Variante, and setting Variante does not change this
        /// key. Keeping the two consistent is up to the caller.
        /// </summary>
        public int IdRapportiLavoroVarianti
        {
            get
            {
                return (idrapportilavorovarianti);
            }
            set
            {
                idrapportilavorovarianti = value;
                OnPropertyChanged(nameof(IdRapportiLavoroVarianti));
            }
        }
        public int AnnoMese
        {
            get
            {
                return (annomese);
            }
            set
            {
                annomese = value;
                OnPropertyChanged(nameof(AnnoMese));
            }
        }
        /// <summary>
        /// The setter stores Causale as given. The four-character limit exists only as an
        /// attribute.
        /// </summary>
        [LunghezzaMax(4)]
        public string? Causale
        {
            get
            {
                return (causale);
            }
            set
            {
                causale = value;
                OnPropertyChanged(nameof(Causale));
            }
        }
        public int? Imponibile
        {
            get
            {
                return (imponibile);
            }
            set
            {
                imponibile = value;
                OnPropertyChanged(nameof(Imponibile));
            }
        }
        /// <summary>
        /// By its attributes Importo allows up to six integer digits and two decimals, for example
        /// 123456.78. The setter stores any decimal, including values with more decimals.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get
            {
                return (importo);
            }
            set
            {
                importo = value;
                OnPropertyChanged(nameof(Importo));
            }
        }
        /// <summary>
        /// The setter does not enforce the twenty-character limit, and null is allowed.
        /// </summary>
        [LunghezzaMax(20)]
        public string? Identificativo
        {
            get
            {
                return (identificativo);
            }
            set
            {
                identificativo = value;
                OnPropertyChanged(nameof(Identificativo));
            }
        }
        public int AnnoMeseDm
        {
            get
            {
                return (annomesedm);
            }
            set
            {
                annomesedm = value;
                OnPropertyChanged(nameof(AnnoMeseDm));
            }
        }
        /// <summary>
        /// Like every navigation setter here, Qualifica only stores the reference and raises its
        /// own notification. It does not touch the numeric key fields or any other property.
        /// </summary>
        public Qualifiche Qualifica
        {
            get
            {
                return (qualifica);
            }
            set
            {
                qualifica = value;
                OnPropertyChanged(nameof(Qualifica));
            }
        }
        public Rapportilavorovarianti Variante
        {
            get
            {
                return (variante);
            }
            set
            {
                variante = value;
                OnPropertyChanged(nameof(Variante));
            }
        }
        public Rapportilavoro Rapporto
        {
            get
            {
                return (rapporto);
            }
            set
            {
                rapporto = value;
                OnPropertyChanged(nameof(Rapporto));
            }
        }
        public Anagrafica Anagrafica
        {
            get
            {
                return (anagrafica);
            }
            set
            {
                anagrafica = value;
                OnPropertyChanged(nameof(Anagrafica));
            }
        }
        public Contratti Contratto
        {
            get
            {
                return (contratto);
            }
            set
            {
                contratto = value;
                OnPropertyChanged(nameof(Contratto));
            }
        }
    }

    /// <summary>
    /// Model della tabella qualifiche
    /// </summary>
    public class Qualifiche : ZENRELORModel
    {
        /// <summary>
        /// Codice and Descrizione are the only non-nullable strings in this class. They have no
        /// initializer, so they start as null despite their declared type.
        /// </summary>
        private int id;
        private int idsettore;
        private string codice;
        private string descrizione;
        private string? codicectrmalattia;
        private string? codicectrmaternita;
        private string? codicectraggiuntivo1;
        private string? codicectraggiuntivo2;
        /// <summary>
        /// The sw flags are nullable bools, so each has three states: true, false, and null for not
        /// set. Callers must decide whether null counts as false.
        /// </summary>
        private bool? swversamentomarche;
        private string? qualificaassicurativa;
        private string? tipocontribuzione;
        /// <summary>
        /// As a nullable byte, MesiPermanenza can only hold 0 to 255 or null.
        /// </summary>
        private byte? mesipermanenza;
        private string? tipominimale;
        private string? codiceenpals;
        private string? tipomalattia;
        private bool? swesenzionefptfr;
        private bool? swcongedomatrimonialeente;
        /// <summary>
        /// The percentages are decimals limited by attribute to three integer and two decimal
        /// digits, so 100.00 fits. The setter itself accepts any decimal.
        /// </summary>
        private decimal? percentualeesenzioneinps;
        private string? codiceesenzioneinps;
        private decimal? percentualeesenzioneinail;
        private string? codiceesenzioneinail;
        private string? codiceagevolazioneenpals;
        public int Id
        {
            get
            {
                return (id);
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public int IdSettore
        {
            get
            {
                return (idsettore);
            }
            set
            {
                idsettore = value;
                OnPropertyChanged(nameof(IdSettore));
            }
        }
        /// <summary>
        /// Codice is limited by attribute to four characters. Descrizione, below, is limited to
        /// thirty.
        /// </summary>
        [LunghezzaMax(4)]
        public string Codice
        {
            get
            {
                return (codice);
            }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return (descrizione);
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        [LunghezzaMax(4)]
        public string? CodiceCtrMalattia
        {
            get
            {
                return (codicectrmalattia);
            }
            set
            {
                codicectrmalattia = value;
                OnPropertyChanged(nameof(CodiceCtrMalattia));
            }
        }
        [LunghezzaMax(4)]
        public string? CodiceCtrMaternita
        {
            get
            {
                return (codicectrmaternita);
            }
            set
            {
                codicectrmaternita = value;
                OnPropertyChanged(nameof(CodiceCtrMaternita));
            }
        }
        [LunghezzaMax(4)]
        public string? CodiceCtrAggiuntivo1
        {
            get
            {
                return (codicectraggiuntivo1);
            }
            set
            {
                codicectraggiuntivo1 = value;
                OnPropertyChanged(nameof(CodiceCtrAggiuntivo1));
            }
        }
        [LunghezzaMax(4)]
        public string? CodiceCtrAggiuntivo2
        {
            get
            {
                return (codicectraggiuntivo2);
            }
            set
            {
                codicectraggiuntivo2 = value;
                OnPropertyChanged(nameof(CodiceCtrAggiuntivo2));
            }
        }
        /// <summary>
        /// This property name starts with a lowercase sw, so nameof passes exactly
        /// "swVersamentoMarche" to OnPropertyChanged. Listeners must use that exact spelling.
        /// </summary>
        public bool? swVersamentoMarche
        {
            get
            {
                return (swversamentomarche);
            }
            set
            {
                swversamentomarche = value;
                OnPropertyChanged(nameof(swVersamentoMarche));
            }
        }
        [LunghezzaMax(1)]
        public string? QualificaAssicurativa
        {
            get
            {
                return (qualificaassicurativa);
            }
            set
            {
                qualificaassicurativa = value;
                OnPropertyChanged(nameof(QualificaAssicurativa));
            }
        }
        [LunghezzaMax(2)]
        public string? TipoContribuzione
        {
            get
            {
                return (tipocontribuzione);
            }
            set
            {
                tipocontribuzione = value;
                OnPropertyChanged(nameof(TipoContribuzione));
            }
        }
        /// <summary>
        /// The byte type already keeps this value within 0 to 255. No further check is made.
        /// </summary>
        public byte? MesiPermanenza
        {
            get
            {
                return (mesipermanenza);
            }
            set
            {
                mesipermanenza = value;
                OnPropertyChanged(nameof(MesiPermanenza));
            }
        }
        [LunghezzaMax(1)]
        public string? TipoMinimale
        {
            get
            {
                return (tipominimale);
            }
            set
            {
                tipominimale = value;
                OnPropertyChanged(nameof(TipoMinimale));
            }
        }
        [LunghezzaMax(2)]
        public string? CodiceEnpals
        {
            get
            {
                return (codiceenpals);
            }
            set
            {
                codiceenpals = value;
                OnPropertyChanged(nameof(CodiceEnpals));
            }
        }
        [LunghezzaMax(1)]
        public string? TipoMalattia
        {
            get
            {
                return (tipomalattia);
            }
            set
            {
                tipomalattia = value;
                OnPropertyChanged(nameof(TipoMalattia));
            }
        }
        /// <summary>
        /// This flag follows the same nullable, lowercase-sw naming as swVersamentoMarche. The name
        /// passed to the notification is "swEsenzioneFPTfr".
        /// </summary>
        public bool? swEsenzioneFPTfr
        {
            get
            {
                return (swesenzionefptfr);
            }
            set
            {
                swesenzionefptfr = value;
                OnPropertyChanged(nameof(swEsenzioneFPTfr));
            }
        }
        public bool? swCongedoMatrimonialeEnte
        {
            get
            {
                return (swcongedomatrimonialeente);
            }
            set
            {
                swcongedomatrimonialeente = value;
                OnPropertyChanged(nameof(swCongedoMatrimonialeEnte));
            }
        }
        /// <summary>
        /// The INPS and INAIL pairs each match a percentage with a code. The code limits differ:
        /// four characters for INPS and one for INAIL.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeEsenzioneInps
        {
            get
            {
                return (percentualeesenzioneinps);
            }
            set
            {
                percentualeesenzioneinps = value;
                OnPropertyChanged(nameof(PercentualeEsenzioneInps));
            }
        }
        [LunghezzaMax(4)]
        public string? CodiceEsenzioneInps
        {
            get
            {
                return (codiceesenzioneinps);
            }
            set
            {
                codiceesenzioneinps = value;
                OnPropertyChanged(nameof(CodiceEsenzioneInps));
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? PercentualeEsenzioneInail
        {
            get
            {
                return (percentualeesenzioneinail);
            }
            set
            {
                percentualeesenzioneinail = value;
                OnPropertyChanged(nameof(PercentualeEsenzioneInail));
            }
        }
        [LunghezzaMax(1)]
        public string? CodiceEsenzioneInail
        {
            get
            {
                return (codiceesenzioneinail);
            }
            set
            {
                codiceesenzioneinail = value;
                OnPropertyChanged(nameof(CodiceEsenzioneInail));
            }
        }
        [LunghezzaMax(3)]
        public string? CodiceAgevolazioneEnpals
        {
            get
            {
                return (codiceagevolazioneenpals);
            }
            set
            {
                codiceagevolazioneenpals = value;
                OnPropertyChanged(nameof(CodiceAgevolazioneEnpals));
            }
        }
    }

#endregion
    /// <summary>
    /// Model della tabella qualificheenti
    /// </summary>
    public class Qualificheenti : ZENRELORModel
    {
        /// <summary>
        /// The class holds only three integer keys, linking a qualification id with a withholding
        /// id. It has no navigation references, so the related records are found through the ids
        /// alone.
        /// </summary>
        private int id;
        private int idqualifica;
        private int idritenuta;
        public int Id
        {
            get
            {
                return (id);
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        public int IdQualifica
        {
            get
            {
                return (idqualifica);
            }
            set
            {
                idqualifica = value;
                OnPropertyChanged(nameof(IdQualifica));
            }
        }
        public int IdRitenuta
        {
            get
            {
                return (idritenuta);
            }
            set
            {
                idritenuta = value;
                OnPropertyChanged(nameof(IdRitenuta));
            }
        }
    }

    /// <summary>
    /// Model della tabella cedolinitipi
    /// </summary>
    public class Cedolinitipi : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The two month fields hold an integer that MMCompetenza/AACompetenza and
        /// MMFiscale/AAFiscale split with % 100 and / 100. For example, 202403 reads as year 2024
        /// and month 3.
        /// </summary>
        private int id;
        private string descrizione;
        private int mesecompetenza;
        private int mesefiscale;
        private bool? swaddizionali;
        private bool? swratei;
        private string tipo;
        /// <summary>
        /// mesecertificazione is a plain integer. Unlike the other two month fields, it has no
        /// month or year view.
        /// </summary>
        private int mesecertificazione;
        private bool? swcalendariosfasato;
        public int Id
        {
            get
            {
                return (id);
            }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return (descrizione);
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        /// <summary>
        /// Setting MeseCompetenza directly raises only its own notification. Listeners bound to
        /// MMCompetenza or AACompetenza are not told that their values changed as well.
        /// </summary>
        public int MeseCompetenza
        {
            get
            {
                return (mesecompetenza);
            }
            set
            {
                mesecompetenza = value;
                OnPropertyChanged(nameof(MeseCompetenza));
            }
        }
		/// <summary>
		/// The month view is the last two decimal digits of mesecompetenza. For 202403 the getter
		/// returns 202403 % 100 = 3.
		/// </summary>
		public int MMCompetenza
		{
			get
			{
                return (mesecompetenza %100);
            }
			set
            {
                // The setter rebuilds the whole value from the current year. From 202403, setting
                // 11 gives 2024 * 100 + 11 = 202411. A value of 100 or more spills into the year:
                // setting 120 gives 202520, which then reads as year 2025, month 20.
                mesecompetenza = AACompetenza * 100 + value;
				// Only MMCompetenza is announced, although the MeseCompetenza value behind it has
				// changed too.
				OnPropertyChanged(nameof(MMCompetenza));
            }
		}
		/// <summary>
		/// The year view is integer division by 100. For 202403 it returns 2024, and for 0 it
		/// returns 0.
		/// </summary>
		public int AACompetenza
		{
			get
			{
				return (mesecompetenza / 100);
			}
			set
			{
				// The month part is kept while the year changes. From 202403, setting 2025 gives
				// 2025 * 100 + 3 = 202503. On a new instance, setting the month to 3 and then the
				// year to 2024 also ends at 202403, so the order of the two setters does not
				// matter.
				mesecompetenza = value * 100 + mesecompetenza % 100;
				OnPropertyChanged(nameof(AACompetenza));
			}
		}
		public int MeseFiscale
        {
            get
            {
                return (mesefiscale);
            }
            set
            {
                mesefiscale = value;
                OnPropertyChanged(nameof(MeseFiscale));
            }
        }
		/// <summary>
		/// Same split as MMCompetenza, applied to mesefiscale. For 202412 the getter returns 12.
		/// </summary>
		public int MMFiscale
		{
			get
			{
				return (mesefiscale %100);
			}
			set
			{
				// From 202412, setting 1 gives 2024 * 100 + 1 = 202401. Only MMFiscale is
				// announced, not MeseFiscale.
				mesefiscale = AAFiscale * 100 + value;
				OnPropertyChanged(nameof(MMFiscale));
			}
		}
		public int AAFiscale
		{
			get
			{
				// Integer division drops the month. For 202412 the getter returns 2024.
				return (mesefiscale / 100);
			}
			set
			{
				// The month is kept. From 202412, setting 2025 gives 202512.
				mesefiscale = value * 100 + mesefiscale % 100;
				OnPropertyChanged(nameof(AAFiscale));
			}
		}
		public bool? swAddizionali
        {
            get
            {
                return (swaddizionali);
            }
            set
            {
                swaddizionali = value;
                OnPropertyChanged(nameof(swAddizionali));
            }
        }
        public bool? swRatei
        {
            get
            {
                return (swratei);
            }
            set
            {
                swratei = value;
                OnPropertyChanged(nameof(swRatei));
            }
        }
        /// <summary>
        /// The setter does not check the one-character limit. The constructor sets "O" as the
        /// default.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get
            {
                return (tipo);
            }
            set
            {
                tipo = value;
                OnPropertyChanged(nameof(Tipo));
            }
        }
        public int MeseCertificazione
        {
            get
            {
                return (mesecertificazione);
            }
            set
            {
                mesecertificazione = value;
                OnPropertyChanged(nameof(MeseCertificazione));
            }
        }
		/// <summary>
		/// The default is assigned through the property, so OnPropertyChanged for Tipo already runs
		/// during construction, before any listener has had a chance to subscribe.
		/// </summary>
		public Cedolinitipi()
		{
			Tipo = "O";
		}
        public bool? swCalendarioSfasato
        {
            get
            {
                return (swcalendariosfasato);
            }
            set
            {
                swcalendariosfasato = value;
                OnPropertyChanged(nameof(swCalendarioSfasato));
            }
        }
        /// <summary>
        /// The record as a whole never reports an error message. Errors come only per field,
        /// through the indexer below.
        /// </summary>
        public string Error => null;
		/// <summary>
		/// The indexer implements IDataErrorInfo. It returns a message only when columnName names a
		/// failing field, but every call sets IsValid, a member this class does not declare, for
		/// the record as a whole. For example, with Descrizione empty and MeseCompetenza 202403,
		/// asking for MeseCompetenza returns null while IsValid ends up false.
		/// </summary>
		public string this[string columnName]
		{
            get
            {
                // Starts from valid on every call, so a record becomes valid again as soon as bridator
                // required fields are filled.
                IsValid = true;
				// Both required-field checks share this message, so a caller cannot tell them
				// apart by text alone.
				string msg = "Campo obbligatorio";
				string result = null;
				// IsNullOrEmpty treats null and "" as missing, but a description of only spaces
				// passes.
				if (string.IsNullOrEmpty(Descrizione))
				{
					IsValid = false;
					if (columnName == nameof(Descrizione))
						result = msg;
				}
				// Only exactly 0 fails. The MMCompetenza and AACompetenza columns never get a
				// message themselves, even when MeseCompetenza is 0, because they are not checked
				// by name.
				if (MeseCompetenza == 0)
				{
					IsValid = false;
					if (columnName == nameof(MeseCompetenza))
						result = msg;
				}
				// Column names other than Descrizione and MeseCompetenza always get null, so other
				// fields never show an error through this indexer.
				return (result);
			}
		}
    }

}
