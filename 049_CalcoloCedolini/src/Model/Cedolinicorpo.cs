/*
 * Holds one line of a payslip body as a bindable record. The line carries keys, a one-character
 * Tipo, a Voce reference, amounts, an ordering value, rateo links, Preavviso data and a reference
 * month. Every setter stores its field first and only then calls the inherited OnPropertyChanged
 * with the property's own name, so a listener that reads the property in response sees the new
 * value. DescrizioneVisibile, Competenze and Trattenute have no field of their own and are worked
 * out again from Voce and the stored values on every read.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Cedolinicorpo : ZENRELORModel 
    {
        /// <summary>
        /// Id has a non-nullable backing field, so a new instance starts at 0, while the other keys
        /// in this class are nullable and start as null.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// IdCedolini is nullable here, so a line can exist with no payslip key; nothing in this
        /// class requires one.
        /// </summary>
        private int? idcedolini;
        public int? IdCedolini
        {
            get { return idcedolini; }
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }
        /// <summary>
        /// Tipo carries LunghezzaMax(1), but the field and setter accept any string, or null, as
        /// given.
        /// </summary>
        private string? tipo;
        [LunghezzaMax(1)]
        public string? Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        /// <summary>
        /// IdVoce and Voce are stored separately, and setting one never changes the other.
        /// </summary>
        private int? idvoce;
        public int? IdVoce
        {
            get { return idvoce; }
            set
            {
                idvoce = value;
                OnPropertyChanged("IdVoce");
            }
        }
        private string? descrizione;
        [LunghezzaMax(30)]
        public string? Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// Voce is checked first. When a Voce is set, its Descrizione is returned even if it is
        /// null or differs from this line's own descrizione. The stored descrizione shows only when
        /// Voce is null.
        /// </summary>
        public string? DescrizioneVisibile
        {
            get { return Voce==null? descrizione: Voce.Descrizione; }
        }
        private decimal? datobase;
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? DatoBase
        {
            get { return datobase; }
            set
            {
                datobase = value;
                OnPropertyChanged("DatoBase");
            }
        }
        private decimal? moltiplicatore;
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Moltiplicatore
        {
            get { return moltiplicatore; }
            set
            {
                moltiplicatore = value;
                OnPropertyChanged("Moltiplicatore");
            }
        }
        /// <summary>
        /// Prodotto is stored as bridator own value. Nothing here computes it from DatoBase and
        /// Moltiplicatore.
        /// </summary>
        private decimal? prodotto;
        [CifreIntere(7), CifreDecimali(2)]
        public decimal? Prodotto
        {
            get { return prodotto; }
            set
            {
                prodotto = value;
                OnPropertyChanged("Prodotto");
            }
        }
        private int? ordine;
        public int? Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged("Ordine");
            }
        }
        private decimal? residuorateo;
        public decimal? ResiduoRateo
        {
            get { return residuorateo; }
            set
            {
                residuorateo = value;
                OnPropertyChanged("ResiduoRateo");
            }
        }
        /// <summary>
        /// The accrual this line refers to, together with bridator remaining amount in ResiduoRateo.
        /// </summary>
        private int? idrateo;
        public int? IdRateo
        {
            get { return idrateo; }
            set
            {
                idrateo = value;
                OnPropertyChanged("IdRateo");
            }
        }
        /// <summary>
        /// Voce feeds DescrizioneVisibile, Competenze and Trattenute, yet its setter notifies only
        /// under "Voce". Those three derived values change without a notification under their own
        /// names.
        /// </summary>
        private Vocipaga? voce;
        public Vocipaga? Voce
        {
            get { return voce; }
            set
            {
                voce = value;
                OnPropertyChanged("Voce");
            }
        }
        /// <summary>
        /// Returns Prodotto unless a Voce is set and its TipoCompetenza is anything other than "C".
        /// The string comparison is ordinal and case-sensitive. Example: with Prodotto 120.50 and
        /// TipoCompetenza "C", this gives 120.50 and Trattenute gives null. With Voce null, both
        /// give 120.50.
        /// </summary>
        public decimal? Competenze
        {
            get { return Voce!=null && Voce.TipoCompetenza!="C" ? null : Prodotto; }
        }
        /// <summary>
        /// Mirrors Competenze but is keyed on "T". A Voce whose TipoCompetenza is null, or any
        /// other code, makes both properties null.
        /// </summary>
        public decimal? Trattenute
        {
            get { return Voce != null && Voce.TipoCompetenza != "T" ? null : Prodotto; }
        }
        /// <summary>
        /// A plain bool, so it starts false, unlike the nullable swCalendarioSfasato, which starts
        /// as null.
        /// </summary>
        private bool swvoceforzata;
        public bool swVoceForzata
        {
            get { return swvoceforzata; }
            set
            {
                swvoceforzata = value;
                OnPropertyChanged("swVoceForzata");
            }
        }
        /// <summary>
        /// The four Preavviso values are stored independently. Nothing here checks that
        /// PreavvisoDal precedes PreavvisoAl or that PreavvisoSettimaneUtili stays within
        /// PreavvisoSettimane.
        /// </summary>
        private DateTime? preavvisodal;
        public DateTime? PreavvisoDal
        {
            get { return preavvisodal; }
            set
            {
                preavvisodal = value;
                OnPropertyChanged("PreavvisoDal");
            }
        }
        private DateTime? preavvisoal;
        public DateTime? PreavvisoAl
        {
            get { return preavvisoal; }
            set
            {
                preavvisoal = value;
                OnPropertyChanged("PreavvisoAl");
            }
        }
        private int? preavvisosettimane;
        public int? PreavvisoSettimane
        {
            get { return preavvisosettimane; }
            set
            {
                preavvisosettimane = value;
                OnPropertyChanged("PreavvisoSettimane");
            }
        }
        private int? preavvisosettimaneutili;
        public int? PreavvisoSettimaneUtili
        {
            get { return preavvisosettimaneutili; }
            set
            {
                preavvisosettimaneutili = value;
                OnPropertyChanged("PreavvisoSettimaneUtili");
            }
        }
        private bool? swcalendariosfasato;
        public bool? swCalendarioSfasato
        {
            get { return swcalendariosfasato; }
            set
            {
                swcalendariosfasato = value;
                OnPropertyChanged("swCalendarioSfasato");
            }
        }
        /// <summary>
        /// Stored with no range check, so any int, including 0 or 13, is accepted.
        /// </summary>
        private int? meseriferimento;
        public int? MeseRiferimento 
        {
            get { return meseriferimento; }
            set
            {
                meseriferimento = value;
                OnPropertyChanged("MeseRiferimento");
            }
        }
        /// <summary>
        /// Sets nothing, so Id is 0, swVoceForzata is false, and every nullable or reference field
        /// starts null until assigned.
        /// </summary>
        public Cedolinicorpo()
        {
        }
    }
}
