/*
 * Holds one Casseedili record: a province, a description, a code, an optional day, several
 * switches and decimal rates, and two string codes. Each property's setter stores the value and
 * then calls OnPropertyChanged, which is inherited from ZENRELORModel. Province is a plain
 * Id/Descrizione pair with no change notification, so replacing Provincia notifies but editing its
 * Id or Descrizione in place does not. The value-type fields other than Id are nullable, so they
 * can stay unset (null) instead of defaulting to zero or false.
 */
#nullable disable warnings
#nullable disable annotations

using System;
using System.Dynamic;
using System.Windows;

using Libreria;




namespace CasseEdili.Model
{
    /// <summary>
    /// The view model edits an existing instance on a Clone() taken from the base class, so the
    /// list row keeps its old values until the record is saved.
    /// </summary>
    public class Casseedili:ZENRELORModel
    {
        /// <summary>
        /// Zero marks a record that has not been saved yet: the view model allows delete and
        /// cloning only when this is non-zero.
        /// </summary>
        private int id;

		/// <summary>
		/// The view model allows saving only when this holds a Province whose Id is not 0, and a
		/// new record starts with an empty Province (Id 0) for exactly that reason.
		/// </summary>
		private Province provincia;

		private string descrizione;

		private System.Nullable<byte> giornobonifico;

		private string codicecassa;

		private System.Nullable<bool> swversamentotfr;

		private System.Nullable<bool> swesclusioneaccantmalattia;

		private System.Nullable<decimal> maggiorazioneedile;

		private System.Nullable<decimal> accantonamentoedile;

		private System.Nullable<decimal> maggiorazioneedile490;

		private System.Nullable<decimal> accantonamentoedile490;

		private System.Nullable<decimal> maggiorazioneedile91;

		private System.Nullable<decimal> accantonamentoedile91;

		private System.Nullable<bool> swesclusioneintegrazioneriposi;

		private System.Nullable<bool> swedrinclusopol;

		private System.Nullable<decimal> coefficientecarenza;

		private System.Nullable<bool> swmoltiplicatore40x6;

		private System.Nullable<int> giorniminimicarenza;

		private string tipoversamentotfr;

		private string tipoautomatismoassenze;

        /// <summary>
        /// Every setter in this class follows the same pattern: store the value first, then call
        /// OnPropertyChanged, so anything reacting to the notification reads the new value.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged();}
        }

        public Province Provincia
        {
			get { return provincia; }
			set { provincia = value;OnPropertyChanged(); }
		}

        /// <summary>
        /// Saving also needs this to be non-empty, and the list filter matches against it ignoring
        /// case; LunghezzaMax carries the limit 40 for whatever reads the attribute.
        /// </summary>
        [LunghezzaMax(40)]
        public string Descrizione
        {
			get { return descrizione; }
			set { descrizione = value;OnPropertyChanged(); }
		}

        public Nullable<byte> GiornoBonifico
        {
			get { return giornobonifico; }
			set { giornobonifico = value;OnPropertyChanged(); }
		}

        public string CodiceCassa
        {
			get { return codicecassa; }
			set { codicecassa = value;OnPropertyChanged(); }
		}

        /// <summary>
        /// The switches are nullable, so a record can hold true, false or unset; a new record sets
        /// this one and swEsclusioneAccantMalattia to false.
        /// </summary>
        public Nullable<bool> swVersamentoTfr
        {
			get { return swversamentotfr; }
			set { swversamentotfr = value;OnPropertyChanged(); }
		}

        public Nullable<bool> swEsclusioneAccantMalattia
        {
			get { return swesclusioneaccantmalattia; }
			set { swesclusioneaccantmalattia = value;OnPropertyChanged(); }
		}

        /// <summary>
        /// The CifreIntere and CifreDecimali attributes carry 2 and 2 here and on the five rates
        /// below; no range is enforced inside this class.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaggiorazioneEdile
        {
			get { return maggiorazioneedile; }
			set { maggiorazioneedile = value;OnPropertyChanged(); }
		}

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> AccantonamentoEdile
        {
			get { return accantonamentoedile; }
			set { accantonamentoedile = value;OnPropertyChanged(); }
		}

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaggiorazioneEdile490
        {
			get { return maggiorazioneedile490; }
			set { maggiorazioneedile490 = value;OnPropertyChanged(); }
		}

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> AccantonamentoEdile490
        {
			get { return accantonamentoedile490; }
			set { accantonamentoedile490 = value;OnPropertyChanged(); }
		}

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaggiorazioneEdile91
        {
			get { return maggiorazioneedile91; }
			set { maggiorazioneedile91 = value;OnPropertyChanged(); }
		}

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Nullable<decimal> AccantonamentoEdile91
        {
			get { return accantonamentoedile91; }
			set { accantonamentoedile91 = value;OnPropertyChanged(); }
		}

        public Nullable<bool> swEsclusioneIntegrazioneRiposi
        {
			get { return swesclusioneintegrazioneriposi; }
			set { swesclusioneintegrazioneriposi = value;OnPropertyChanged(); }
		}

        public Nullable<bool> swEdrInclusoPol
        {
			get { return swedrinclusopol; }
			set { swedrinclusopol = value;OnPropertyChanged(); }
		}

        /// <summary>
        /// Tagged with 1 and 3 instead of the 2 and 2 used on the other rates.
        /// </summary>
        [CifreIntere(1)]
        [CifreDecimali(3)]
        public Nullable<decimal> CoefficienteCarenza
        {
			get { return coefficientecarenza; }
			set { coefficientecarenza = value; OnPropertyChanged();}
		}

        public Nullable<bool> swMoltiplicatore40x6
        {
			get { return swmoltiplicatore40x6; }
			set { swmoltiplicatore40x6 = value;OnPropertyChanged(); }
		}

        public Nullable<int> GiorniMinimiCarenza
        {
			get { return giorniminimicarenza; }
			set { giorniminimicarenza = value; OnPropertyChanged();}
		}

        /// <summary>
        /// Holds a code string, matching the Codice values "C" and "T" offered by the view model's
        /// TipiVersamentiTFR list.
        /// </summary>
        public string TipoVersamentoTFR
        {
			get { return tipoversamentotfr; }
			set { tipoversamentotfr = value; OnPropertyChanged();}
		}

        /// <summary>
        /// A null value here equals the null Codice of the view model's first automatism entry; the
        /// other entries use "I", "C" and "A".
        /// </summary>
        public string TipoAutomatismoAssenze
        {
			get { return tipoautomatismoassenze; }
			set { tipoautomatismoassenze = value;OnPropertyChanged(); } 
		}
    }

    /// <summary>
    /// Auto-properties with no change notification; the view model fills LProvince with these from
    /// the provider.
    /// </summary>
    public class Province
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
     }
}
