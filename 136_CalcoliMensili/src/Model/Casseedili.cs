/*
 * Holds one Casseedili row: a province id, a payment day, several nullable flags, and six decimal
 * values arranged in plain, 490 and 91 pairs, plus a collection of Casseedilicontributi rows. An
 * Aziendeenti points to such a record through its CassaEdile property and its IdCasseEdili value.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations.Schema;
using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Construction-industry welfare fund with bridator surcharge, accrual and sick-leave waiting rules;
    /// the setters notify changes the same way as in the other models.
    /// </summary>
    public class Casseedili : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        private int idprovincia;
        /// <summary>
        /// IdProvincia is a plain int, so a new record holds 0 until it is assigned.
        /// </summary>
        public int IdProvincia { get => idprovincia; set { idprovincia = value; OnPropertyChanged("IdProvincia"); } }
        private string descrizione;
        [LunghezzaMax(40)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        private Nullable<byte> giornobonifico;
        /// <summary>
        /// GiornoBonifico is a byte?, so it accepts 0 to 255 or null. Nothing in this class limits
        /// it to a day of the month.
        /// </summary>
        public Nullable<byte> GiornoBonifico { get => giornobonifico; set { giornobonifico = value; OnPropertyChanged("GiornoBonifico"); } }
        private bool? swversamentotfr;
        public bool? swVersamentoTfr { get => swversamentotfr; set { swversamentotfr = value; OnPropertyChanged("swVersamentoTfr"); } }
        private bool? swesclusioneaccantmalattia;
        public bool? swEsclusioneAccantMalattia { get => swesclusioneaccantmalattia; set { swesclusioneaccantmalattia = value; OnPropertyChanged("swEsclusioneAccantMalattia"); } }
        /// <summary>
        /// The three Maggiorazione and Accantonamento pairs (plain, 490 and 91) carry the same
        /// CifreIntere(4) and CifreDecimali(2) tags and are stored separately. Setting one pair
        /// never changes the others.
        /// </summary>
        private Nullable<decimal> maggiorazioneedile;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaggiorazioneEdile { get => maggiorazioneedile; set { maggiorazioneedile = value; OnPropertyChanged("MaggiorazioneEdile"); } }
        private Nullable<decimal> accantonamentoedile;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> AccantonamentoEdile { get => accantonamentoedile; set { accantonamentoedile = value; OnPropertyChanged("AccantonamentoEdile"); } }
        private Nullable<decimal> maggiorazioneedile490;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaggiorazioneEdile490 { get => maggiorazioneedile490; set { maggiorazioneedile490 = value; OnPropertyChanged("MaggiorazioneEdile490"); } }
        private Nullable<decimal> accantonamentoedile490;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> AccantonamentoEdile490 { get => accantonamentoedile490; set { accantonamentoedile490 = value; OnPropertyChanged("AccantonamentoEdile490"); } }
        private Nullable<decimal> maggiorazioneedile91;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaggiorazioneEdile91 { get => maggiorazioneedile91; set { maggiorazioneedile91 = value; OnPropertyChanged("MaggiorazioneEdile91"); } }
        private Nullable<decimal> accantonamentoedile91;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public Nullable<decimal> AccantonamentoEdile91 { get => accantonamentoedile91; set { accantonamentoedile91 = value; OnPropertyChanged("AccantonamentoEdile91"); } }
        private bool? swesclusioneintegrazioneriposi;
        public bool? swEsclusioneIntegrazioneRiposi { get => swesclusioneintegrazioneriposi; set { swesclusioneintegrazioneriposi = value; OnPropertyChanged("swEsclusioneIntegrazioneRiposi"); } }
        private Nullable<bool> swedrinclusopol;
        public Nullable<bool> swEdrInclusoPol { get => swedrinclusopol; set { swedrinclusopol = value; OnPropertyChanged("swEdrInclusoPol"); } }
        /// <summary>
        /// CoefficienteCarenza is tagged CifreIntere(1) and CifreDecimali(3), a different pair from
        /// the decimal values above.
        /// </summary>
        private Nullable<decimal> coefficientecarenza;
        [CifreIntere(1)]
        [CifreDecimali(3)]
        public Nullable<decimal> CoefficienteCarenza { get => coefficientecarenza; set { coefficientecarenza = value; OnPropertyChanged("CoefficienteCarenza"); } }
        private Nullable<bool> swmoltiplicatore40x6;
        public Nullable<bool> swMoltiplicatore40x6 { get => swmoltiplicatore40x6; set { swmoltiplicatore40x6 = value; OnPropertyChanged("swMoltiplicatore40x6"); } }
        /// <summary>
        /// GiorniMinimiCarenza and swMoltiplicatore40x6 are nullable, so null stays distinct from
        /// zero or false for callers reading them.
        /// </summary>
        private Nullable<int> giorniminimicarenza;
        public Nullable<int> GiorniMinimiCarenza { get => giorniminimicarenza; set { giorniminimicarenza = value; OnPropertyChanged("GiorniMinimiCarenza"); } }
        /// <summary>
        /// TipoVersamentoTFR is a free string with no LunghezzaMax tag, unlike Descrizione. It is
        /// set independently of the swVersamentoTfr flag.
        /// </summary>
        private string tipoversamentotfr;
        public string TipoVersamentoTFR { get => tipoversamentotfr; set { tipoversamentotfr = value; OnPropertyChanged("TipoVersamentoTFR"); } }

        /// <summary>
        /// Contributi is an auto-property: replacing the collection raises no notification, and it
        /// starts as null until assigned. Adding or removing items raises the
        /// ObservableCollection's own events.
        /// </summary>
        public ObservableCollection<Casseedilicontributi> Contributi { get; set; }
    }
}
