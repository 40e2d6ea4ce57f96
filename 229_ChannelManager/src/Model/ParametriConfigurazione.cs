/*
 * Groups the settings for a channel link: a type string, user, password and hotel code. It also
 * holds the lookup lists of Tipologierisorse, Ctrhotel, Servizi and Clifor items and an
 * automatic-send type string. Every property setter raises a change notification under its own
 * name, so the object can back an editable settings view directly. No constructor creates the
 * collections, so all four lists start null and must be checked or assigned before they are
 * enumerated.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace ChannelManager.Model
{
    [Serializable]
    public class ParametriConfigurazione : ZENRELORModel
    {
        private string tipo;
        private string utente;
        private string password;
        private string codicehotel;
        private ObservableCollection<Tipologierisorse> listatipologie;
        private ObservableCollection<Ctrhotel> listalistini;
        private ObservableCollection<Servizi> listaarrangiamenti;
        private ObservableCollection<Clifor> listaclifor;
        /// <summary>
        /// A nullable flag, so null (never chosen) is distinct from false. The public property
        /// keeps the lower-case sw prefix, and its notification string "sw2Vie" must match it
        /// exactly.
        /// </summary>
        private bool? sw2vie;
        private string tipoinvioautomaticodisponibilita;

        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }
        public string Utente { get => utente; set { utente = value; OnPropertyChanged("Utente"); } }
        public string Password { get => password; set { password = value; OnPropertyChanged("Password"); } }
        public string CodiceHotel { get => codicehotel; set { codicehotel = value; OnPropertyChanged("CodiceHotel"); } }
        public ObservableCollection<Tipologierisorse> ListaTipologie { get => listatipologie; set { listatipologie = value; OnPropertyChanged("ListaTipologie"); } }
        public ObservableCollection<Ctrhotel> ListaListini { get => listalistini; set { listalistini = value; OnPropertyChanged("ListaListini"); } }
        public ObservableCollection<Servizi> ListaArrangiamenti { get => listaarrangiamenti; set { listaarrangiamenti = value; OnPropertyChanged("ListaArrangiamenti"); } }
        public ObservableCollection<Clifor> ListaClifor { get => listaclifor; set { listaclifor = value; OnPropertyChanged("ListaClifor"); } }
        public bool? sw2Vie { get => sw2vie; set { sw2vie = value; OnPropertyChanged("sw2Vie"); } }
        public string TipoInvioAutomaticoDisponibilita { get => tipoinvioautomaticodisponibilita; set { tipoinvioautomaticodisponibilita = value; OnPropertyChanged("TipoInvioAutomaticoDisponibilita"); } }
    }
}
