/*
 * Bindable service record holding a code, description and VAT code, charge switches, periodicity,
 * and links to article and sub-account ids. It also carries breakfast, lunch and dinner room
 * flags, a channel-side id and code, and a per-department price list. The nullable fields let null
 * mean not set, as distinct from false or zero. No constructor creates Reparti, so it stays null
 * until assigned.
 */
using Libreria;
using System.Collections.ObjectModel;
using System;

namespace ChannelManager.Model
{
    /// <summary>
    /// Bindable service model. Each setter raises a change notification named after the property,
    /// so a renamed property needs bridator string renamed too, or bound views stop refreshing.
    /// </summary>
    [Serializable]
    public class Servizi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string codiceiva;
        private bool? swaddebitopersona;
        /// <summary>
        /// Nullable byte, so valid values run from 0 to 255 and null means no periodicity is
        /// recorded.
        /// </summary>
        private byte? periodicita;
        private bool? swaddebitoagenzia;
        private int? idarticolo;
        private int? idsottoconto;
        private bool? swobsoleto;
        private string tiposervizio;
        private bool? swincidenzasalabreakfast;
        private bool? swincidenzasalalunch;
        private bool? swincidenzasaladinner;
        /// <summary>
        /// Pairs this service with bridator code on the channel side. Null means no channel link is set.
        /// </summary>
        private int? idchannelmanager;
        /// <summary>
        /// String counterpart of the channel id above; the two are assigned independently, so
        /// nothing here keeps them consistent with each other.
        /// </summary>
        private string codicechannelmanager;
        /// <summary>
        /// Per-department rows; each Servizireparti carries its own IdServizio, and nothing in this
        /// class ties that value to this object's Id.
        /// </summary>
        private ObservableCollection<Servizireparti> reparti;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string CodiceIva { get => codiceiva; set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        public bool? swAddebitoPersona { get => swaddebitopersona; set { swaddebitopersona = value; OnPropertyChanged("swAddebitoPersona"); } }
        public byte? Periodicita { get => periodicita; set { periodicita = value; OnPropertyChanged("Periodicita"); } }
        public bool? swAddebitoAgenzia { get => swaddebitoagenzia; set { swaddebitoagenzia = value; OnPropertyChanged("swAddebitoAgenzia"); } }
        public int? IdArticolo { get => idarticolo; set { idarticolo = value; OnPropertyChanged("IdArticolo"); } }
        public int? IdSottoconto { get => idsottoconto; set { idsottoconto = value; OnPropertyChanged("IdSottoconto"); } }
        public bool? swObsoleto { get => swobsoleto; set { swobsoleto = value; OnPropertyChanged("swObsoleto"); } }
        public string TipoServizio { get => tiposervizio; set { tiposervizio = value; OnPropertyChanged("TipoServizio"); } }
        public bool? swIncidenzaSalaBreakfast { get => swincidenzasalabreakfast; set { swincidenzasalabreakfast = value; OnPropertyChanged("swIncidenzaSalaBreakfast"); } }
        public bool? swIncidenzaSalaLunch { get => swincidenzasalalunch; set { swincidenzasalalunch = value; OnPropertyChanged("swIncidenzaSalaLunch"); } }
        public bool? swIncidenzaSalaDinner { get => swincidenzasaladinner; set { swincidenzasaladinner = value; OnPropertyChanged("swIncidenzaSalaDinner"); } }
        public int? IdChannelManager { get => idchannelmanager; set { idchannelmanager = value; OnPropertyChanged("IdChannelManager"); } }
        public string CodiceChannelManager { get => codicechannelmanager; set { codicechannelmanager = value; OnPropertyChanged("CodiceChannelManager"); } }
        public ObservableCollection<Servizireparti> Reparti { get => reparti; set { reparti = value; OnPropertyChanged("Reparti"); } }
    }
}
