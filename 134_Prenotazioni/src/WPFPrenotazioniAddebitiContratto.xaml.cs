using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Lists the charges of the contract's season of the stay; the chosen one becomes the current
    /// charge line, from the arrival (or its Giorno-th day), ready to be confirmed.
    /// </summary>
    public partial class WPFPrenotazioniAddebitiContratto : Window
    {
        private readonly PrenotazioniVVM model;
        public ObservableCollection<Ctrhoteladdebiti> ListaAddebiti { get; set; }
        public Ctrhoteladdebiti Addebito { get; set; }

        public WPFPrenotazioniAddebitiContratto(PrenotazioniVVM model, Ctrhotelstagioni stagione)
        {
            this.model = model;
            ListaAddebiti = stagione?.ListaAddebiti;
            InitializeComponent();
            DataContext = this;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (Addebito == null) return;
            var addebito = new Prenotazioniaddebiti();
            addebito.Servizio = Addebito.Servizio;
            addebito.IdServizio = Addebito.IdServizi;
            addebito.Reparto = Addebito.Reparto;
            addebito.IdReparto = Addebito.IdReparti;
            addebito.DataInizio = model.DettaglioCorrente.DataArrivo;
            // Giorno counts from arrival as day 1.
            if (Addebito.Giorno > 1) addebito.DataInizio = addebito.DataInizio.AddDays(Addebito.Giorno.Value - 1);
            addebito.Periodicita = Addebito.Periodicita;
            addebito.TipoAddebito = Addebito.Tipo;
            addebito.Addebito = Addebito.Addebito;
            addebito.Quantita = Addebito.Quantita ?? 1;
            addebito.Valore = Addebito.Valore ?? 0;
            model.AddebitoCorrente = addebito;
            model.swAggiornamento = true;
            Close();
        }
    }
}
