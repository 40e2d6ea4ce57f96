using LibreriaHotel;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Picks the room for the nights added to a stay (model.RisorsaCambio, DataInizio to
    /// DataFine): only rooms that no other booking holds in those nights are offered. The chosen
    /// room is written into model.RisorsaCambio; cancelling leaves its IdRisorsa at zero.
    /// </summary>
    public partial class WPFPrenotazioniCambioCamera : Window
    {
        private readonly PrenotazioniVVM model;
        public ObservableCollection<Risorse> ListaCamereLibere { get; set; }
        public Risorse Camera { get; set; }
        public string Periodo { get; set; }

        public WPFPrenotazioniCambioCamera(PrenotazioniVVM model)
        {
            this.model = model;
            var cambio = model.RisorsaCambio;
            Periodo = "Camere libere dal " + cambio.DataInizio.Value.ToShortDateString() + " al " + cambio.DataFine.Value.ToShortDateString();
            ListaCamereLibere = new ObservableCollection<Risorse>(model.ListaCamere.Where(x =>
                VarieHotel.ControlloRisorsa(model.ItemCorrente.Id, x.Id, cambio.DataInizio.Value, cambio.DataFine.Value)));
            InitializeComponent();
            DataContext = this;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (Camera == null) return;
            model.RisorsaCambio.IdRisorsa = Camera.Id;
            model.RisorsaCambio.CodiceRisorsa = Camera.Codice;
            Close();
        }
    }
}
