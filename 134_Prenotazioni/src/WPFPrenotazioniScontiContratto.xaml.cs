using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Lists the discounts of the contract's season of the stay; the chosen one becomes the
    /// current discount line, from the arrival (or its GiornoInizio-th day), ready to be confirmed.
    /// </summary>
    public partial class WPFPrenotazioniScontiContratto : Window
    {
        private readonly PrenotazioniVVM model;
        public ObservableCollection<Ctrhotelsconti> ListaSconti { get; set; }
        public Ctrhotelsconti Sconto { get; set; }

        public WPFPrenotazioniScontiContratto(PrenotazioniVVM model, Ctrhotelstagioni stagione)
        {
            this.model = model;
            ListaSconti = stagione?.ListaSconti;
            InitializeComponent();
            DataContext = this;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (Sconto == null) return;
            var sconto = new Prenotazionisconti();
            sconto.Sconto = Sconto.Sconto;
            sconto.IdScontiSupplementi = Sconto.IdScontiSupplementi;
            sconto.DataInizio = model.DettaglioCorrente.DataArrivo;
            // GiornoInizio counts from arrival as day 1.
            if (Sconto.GiornoInizio > 1) sconto.DataInizio = sconto.DataInizio.AddDays(Sconto.GiornoInizio.Value - 1);
            sconto.Valore = Sconto.Valore;
            model.ScontoCorrente = sconto;
            model.swAggiornamento = true;
            Close();
        }
    }
}
