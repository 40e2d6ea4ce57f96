/*
 * Drives the services editor. On construction it loads the offices, picks the one linked to the
 * current company, fills the lookup lists and builds the commands. Setting StudioCorrente reloads
 * Servizi. Each save or delete goes to the provider and then reloads, which clears
 * ServizioCorrente and ends edit mode. swModifica is the shared switch: NuovoServizio and the
 * view's list selection turn it on. Only while it is on can a service be saved or deleted, and New
 * is allowed only while it is off.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using ServiziParcellazione.DataAccess;
using ServiziParcellazione.Model;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace ServiziParcellazione.VVModel
{
    public class ServiziParcellazioneVVM : ZENRELORModel
    {
        public DelegateCommand NuovoServizioCommand { get; private set; }
        public DelegateCommand AggiornaServizioCommand { get; private set; }
        public DelegateCommand CancellaServizioCommand { get; private set; }
        public DelegateCommand EsciServizioCommand { get; private set; }
        ObservableCollection<Tabelle> unitadimisura;
        public ObservableCollection<Tabelle> UnitadiMisura { get { return unitadimisura; } set { unitadimisura = value; OnPropertyChanged("UnitadiMisura"); } }

        ObservableCollection<Tabelle> tipiservizi;
        public ObservableCollection<Tabelle> TipiServizi { get { return tipiservizi; } set { tipiservizi = value; OnPropertyChanged("TipiServizi"); } }

        ServiziParcellazioneProvider provider = null;

        ObservableCollection<Studio> studi;
        public ObservableCollection<Studio> Studi { get { return studi; } set { studi = value; OnPropertyChanged("Studi"); } }

        Studio studiocorrente;
        /// <summary>
        /// The reload runs inside the setter before the notification, so Servizi is already current
        /// when bindings react to StudioCorrente. A null value keeps the old list.
        /// </summary>
        public Studio StudioCorrente { get { return studiocorrente; } set { studiocorrente = value;
                if (value != null)
                    CaricaServizi();
                OnPropertyChanged("StudioCorrente");
            } 
        }

        bool swmodifica;
        public bool swModifica { get { return swmodifica; } set { swmodifica = value; OnPropertyChanged("swModifica"); } }

        Articoli serviziocorrente;
        public Articoli ServizioCorrente { get { return serviziocorrente; } set { serviziocorrente = value; OnPropertyChanged("ServizioCorrente");  } }

        ObservableCollection<Articoli> servizi;
        public ObservableCollection<Articoli> Servizi { get { return servizi; } set { servizi = value; OnPropertyChanged("Servizi"); } }

        ObservableCollection<Tabelle> codiciiva;
        public ObservableCollection<Tabelle> CodiciIva { get { return codiciiva; } set { codiciiva = value; OnPropertyChanged("CodiciIva"); } }

        /// <summary>
        /// Holds the Id of the "PZ" unit, fetched once in the constructor and preset on every new
        /// service.
        /// </summary>
        public int IdUnitaMisura { get; set; }

        public ServiziParcellazioneVVM(ServiziParcellazioneProvider provider) 
        { 
            this.provider = provider;

            Studi = provider.GetStudi();
            // The constructor goes on after closing the page. With an empty list, the
            // FirstOrDefault below yields null, so no services are loaded.
            if (Studi == null || Studi.Count == 0)
            {
                System.Windows.MessageBox.Show("Nessun azienda collegata agli studi");
                InfoGlobali.ChiudiPagina("ServiziParcellazione");
            }

            // Selects the office whose Id equals the one RicercaAziendaProvider gives for the
            // current company. If none matches, StudioCorrente stays null.
            StudioCorrente = Studi.FirstOrDefault(x => x.Id == 
                        RicercaAziendaProvider.GetIdStudio(InfoGlobali.IdAziendaCorrente));

            // These are the fixed service types. Their one-letter codes are the values stored in
            // TipoServizioParcellazione.
            TipiServizi = new ObservableCollection<Tabelle>();
            TipiServizi.Add(new Tabelle() { Codice = "O", Descrizione = "Onorario"});
            TipiServizi.Add(new Tabelle() { Codice = "S", Descrizione = "Spese Imponibili" });
            TipiServizi.Add(new Tabelle() { Codice = "A", Descrizione = "Spese Anticipate" });

            UnitadiMisura = provider.GetUnitadiMisura();
            CodiciIva = provider.GetCodiciIva();

            swModifica = false;

            IdUnitaMisura = provider.GetPz();

            NuovoServizioCommand = new DelegateCommand(o => NuovoServizio(), o => AbilitaNuovoServizio());
            AggiornaServizioCommand = new DelegateCommand(o => AggiornaServizio(), o => AbilitaAggiornaServizio());
            CancellaServizioCommand = new DelegateCommand(o => CancellaServizio(), o => AbilitaCancellaServizio());
            EsciServizioCommand = new DelegateCommand(o => Esci(), o => true);
        }

        public bool AbilitaNuovoServizio() { return !swmodifica; }

        public void NuovoServizio()
        {
            ServizioCorrente = new ServiziParcellazione.Model.Articoli();
            // Needs a current office. Its company Id ties the new article to the company whose
            // services are listed.
            ServizioCorrente.IdAziende = StudioCorrente.IdAzienda;
            ServizioCorrente.IdUnitaMisura = IdUnitaMisura;
            swModifica = true;
        }

        public bool AbilitaAggiornaServizio() 
        { 
            if (!swModifica) return false;

            if (ServizioCorrente == null) return false;
            // A service with unit 0, or with an empty CodiceIva, Descrizione or
            // TipoServizioParcellazione, cannot be saved. Codice and price are not checked.
            return (ServizioCorrente.IdUnitaMisura != 0 && !string.IsNullOrEmpty(ServizioCorrente.CodiceIva) && !string.IsNullOrEmpty(ServizioCorrente.Descrizione) && !string.IsNullOrEmpty(ServizioCorrente.TipoServizioParcellazione));
        }

        public void AggiornaServizio()
        {
            provider.AggiornaServizio(ServizioCorrente);
            // The reload brings back a new service with its assigned Id and ends the edit.
            CaricaServizi();
        }

        /// <summary>
        /// Delete is offered only for a service that already exists in the database, meaning bridator Id
        /// is not 0.
        /// </summary>
        public bool AbilitaCancellaServizio() 
        {
            if (!swModifica) return false;
            if (ServizioCorrente == null) return false;

            return (ServizioCorrente.Id != 0);
        }

        public void CancellaServizio()
        {
            // The service is deleted by Id, and then the reload clears the current service and
            // ends edit mode.
            provider.CancellaServizio(ServizioCorrente.Id);
            CaricaServizi();
        }

        public void CaricaServizi()
        {
            // The whole collection is replaced rather than edited, so the list gets the new object
            // through the Servizi change notification.
            Servizi = provider.GetServizi(StudioCorrente.IdAzienda);
            ServizioCorrente = null;
            swModifica = false;
        }

        public void Esci()
        {
            InfoGlobali.ChiudiPagina("ServiziParcellazione");
        }
    }
}
