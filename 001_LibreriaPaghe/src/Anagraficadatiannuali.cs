/*
 * Holds one set of yearly settings, tied to another record by IdAnagrafica and to a starting year
 * by AnnoDecorrenza, as a bindable model derived from ZENRELORModel. Each setter first stores the
 * value in its private field and then calls OnPropertyChanged, so listeners read the new value
 * when notified. Most settings are nullable, so null stays distinct from false or zero. No setter
 * checks, rounds or rejects its value; limits appear only as attributes on the properties.
 */
using Libreria;
using GestioneAnagrafica.Model;


namespace LibreriaPaghe
{
    //Dati di applicazione delle detrazioni e degli assegni del Nucleo Familiare dal 2007
    public class Anagraficadatiannuali: ZENRELORModel
    {
        /// <summary>
        /// Every setter below passes bridator own property name as a string to OnPropertyChanged, so
        /// renaming a property means changing that string too, or listeners stop seeing the change.
        /// </summary>
        private int id;
        /// <summary>
        /// Plain int, so a new instance holds 0 here until set, unlike the nullable fields below
        /// that start as null.
        /// </summary>
        private int idanagrafica;
        /// <summary>
        /// Also non-nullable: an unset year reads as 0, not as null.
        /// </summary>
        private int annodecorrenza;
        private bool? swdetrazionipermesi;
        /// <summary>
        /// Nullable decimal, so a stored 0 and no value at all stay distinguishable.
        /// </summary>
        private decimal? alqfiscalefissa;
        private bool? swalqfissaconguaglio;
        private bool? swesclusioneanf;
        private bool? swescldetrazionipersonali;
        /// <summary>
        /// Whole-number amount: the int type keeps no decimal part.
        /// </summary>
        private int? altriredditidetrazioni;
        private bool? swdetrazionistagionali;
        private bool? swanfconiuge;
        private bool? swescldetassazionepremi;
        private bool? swescldetrazioneminima;
        /// <summary>
        /// May hold null; the one-character limit on the property is not enforced by this field or
        /// its setter.
        /// </summary>
        private string tipodetrazionemensile;
        private int? redditopresunto;
        private bool? swdetrazionifamiglienumerose;
        private bool? swescldetassazionemance;

        public int Id
        {
            get { return id; }
            // No equality check comes before the notification, so assigning the same value again
            // still raises OnPropertyChanged; every setter in the class behaves this way.
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set { idanagrafica = value; OnPropertyChanged("IdAnagrafica"); }
        }

        public int AnnoDecorrenza
        {
            get { return annodecorrenza; }
            set { annodecorrenza = value; OnPropertyChanged("AnnoDecorrenza"); }
        }

        public bool? swDetrazioniPerMesi
        {
            get { return swdetrazionipermesi; }
            set { swdetrazionipermesi = value; OnPropertyChanged("swDetrazioniPerMesi"); }
        }

        /// <summary>
        /// These attributes declare two integer and two decimal digits, but the setter still stores
        /// any decimal, for example 123.456, unchanged.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AlqFiscaleFissa
        {
            get { return alqfiscalefissa; }
            set { alqfiscalefissa = value; OnPropertyChanged("AlqFiscaleFissa"); }
        }

        public bool? swAlqFissaConguaglio
        {
            get { return swalqfissaconguaglio; }
            set { swalqfissaconguaglio = value; OnPropertyChanged("swAlqFissaConguaglio"); }
        }

        public bool? swEsclusioneAnf
        {
            get { return swesclusioneanf; }
            set { swesclusioneanf = value; OnPropertyChanged("swEsclusioneAnf"); }
        }

        public bool? swEsclDetrazioniPersonali
        {
            get { return swescldetrazionipersonali; }
            set { swescldetrazionipersonali = value; OnPropertyChanged("swEsclDetrazioniPersonali"); }
        }

        public int? AltriRedditiDetrazioni
        {
            get { return altriredditidetrazioni; }
            set { altriredditidetrazioni = value; OnPropertyChanged("AltriRedditiDetrazioni"); }
        }

        public bool? swDetrazioniStagionali
        {
            get { return swdetrazionistagionali; }
            set { swdetrazionistagionali = value; OnPropertyChanged("swDetrazioniStagionali"); }
        }

        public bool? swAnfConiuge
        {
            get { return swanfconiuge; }
            set { swanfconiuge = value; OnPropertyChanged("swAnfConiuge"); }
        }

        public bool? swEsclDetassazionePremi
        {
            get { return swescldetassazionepremi; }
            set { swescldetassazionepremi = value; OnPropertyChanged("swEsclDetassazionePremi"); }
        }

        public bool? swEsclDetrazioneMinima
        {
            get { return swescldetrazioneminima; }
            set { swescldetrazioneminima = value; OnPropertyChanged("swEsclDetrazioneMinima"); }
        }

        /// <summary>
        /// Declares a maximum length of 1, yet the setter stores a longer string such as "AB" as it
        /// is.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoDetrazioneMensile
        {
            get { return tipodetrazionemensile; }
            set { tipodetrazionemensile = value; OnPropertyChanged("TipoDetrazioneMensile"); }
        }

        public int? RedditoPresunto
        {
            get { return redditopresunto; }
            set { redditopresunto = value; OnPropertyChanged("RedditoPresunto"); }
        }

        public bool? swDetrazioniFamiglieNumerose
        {
            get { return swdetrazionifamiglienumerose; }
            set { swdetrazionifamiglienumerose = value; OnPropertyChanged("swDetrazioniFamiglieNumerose"); }
        }

        public bool? swEsclDetassazioneMance
        {
            get { return swescldetassazionemance; }
            set { swescldetassazionemance = value; OnPropertyChanged("swEsclDetassazioneMance"); }
        }
    }
}
