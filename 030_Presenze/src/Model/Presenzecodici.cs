/*
 * Bindable code definition: an Id, short Codice and Descrizione strings, a Tipo byte, one plain
 * bool and several nullable switches, a TipoEventoCollegato string and an optional
 * IdCodiceAggregatore. Each setter stores the value and then calls the inherited OnPropertyChanged
 * with its nameof name.
 */
using Libreria;

namespace Presenze.Model
{
    public class Presenzecodici : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string codice;
        /// <summary>
        /// LunghezzaMax(4) is attribute metadata only, and the setter stores a longer string
        /// unchanged. The same holds for Descrizione with its limit of 30.
        /// </summary>
        [LunghezzaMax(4)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged(nameof(Codice)); }
        }

        private string descrizione;
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged(nameof(Descrizione)); }
        }

        /// <summary>
        /// swInputOre is a plain bool that defaults to false, while the other switches are bool?
        /// and so have a third, null state.
        /// </summary>
        private bool swinputore;
        public bool swInputOre
        {
            get { return swinputore; }
            set { swinputore = value; OnPropertyChanged(nameof(swInputOre)); }
        }

        private bool? swstampalibrounico;
        public bool? swStampaLibroUnico
        {
            get { return swstampalibrounico; }
            set { swstampalibrounico = value; OnPropertyChanged(nameof(swStampaLibroUnico)); }
        }

        private bool? swesclusioneggretribuiti;
        public bool? swEsclusioneGGRetribuiti
        {
            get { return swesclusioneggretribuiti; }
            set { swesclusioneggretribuiti = value; OnPropertyChanged(nameof(swEsclusioneGGRetribuiti)); }
        }

        private bool? swesclusioneggfiscali;
        public bool? swEsclusioneGGFiscali
        {
            get { return swesclusioneggfiscali; }
            set { swesclusioneggfiscali = value; OnPropertyChanged(nameof(swEsclusioneGGFiscali)); }
        }

        /// <summary>
        /// Tipo is a byte, so it holds 0 to 255 and defaults to 0.
        /// </summary>
        private byte tipo;
        public byte Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged(nameof(Tipo)); }
        }

        private string tipoeventocollegato;
        /// <summary>
        /// The one-character limit exists by attribute only, and the setter neither trims nor
        /// checks the value.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoEventoCollegato
        {
            get { return tipoeventocollegato; }
            set { tipoeventocollegato = value; OnPropertyChanged(nameof(TipoEventoCollegato)); }
        }

        private bool? swgestionealtrocantiere;
        public bool? swGestioneAltroCantiere
        {
            get { return swgestionealtrocantiere; }
            set { swgestionealtrocantiere = value; OnPropertyChanged(nameof(swGestioneAltroCantiere)); }
        }

        /// <summary>
        /// Null when unset. It stores an id, not an object reference, so this class does not
        /// resolve it.
        /// </summary>
        private int? idcodiceaggregatore;
        public int? IdCodiceAggregatore
        {
            get { return idcodiceaggregatore; }
            set { idcodiceaggregatore = value; OnPropertyChanged(nameof(IdCodiceAggregatore)); }
        }
    }
}
