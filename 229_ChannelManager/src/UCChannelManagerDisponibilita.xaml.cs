/*
 * Views and sends room availability through the shared ChannelManagerVVM: the user loads a date
 * range, edits rows and sends them, or builds special send lists. StopSell and the Jolly handler
 * each replace model.Parametriinvio.ListaDisponibilita with a new collection, fill it, and then
 * call InviaDisponibilita.
 */
using System.Windows;
using Controlli;
using ChannelManager.Model;
using System.Windows.Input;
using System;
using Libreria;
using System.Linq;
using ChannelManager.VVModel;

namespace ChannelManager
{
    /// <summary>
    /// Logica di interazione per UCChannelManagerDisponibilita.xaml
    /// </summary>
    public partial class UCChannelManagerDisponibilita : System.Windows.Controls.UserControl
    {
        ChannelManagerVVM model = null;
        public UCChannelManagerDisponibilita()
        {
            InitializeComponent();
        }

        public UCChannelManagerDisponibilita(ChannelManagerVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Goes back from this third-level screen through the model's navigation.
            model.EsciPageTerzoLivello();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataInizio.Focus();
        }

        private void btnCaricaDate_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDateDisponibilita();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            Disponibilita d = listView1.SelectedItem as Disponibilita;
            if (d == null) return;
            // Under RateTiger the published count is overwritten with the remaining count first,
            // so CambiaDisponibilita receives a row whose Pubblicate equals Residue.
            if (model.Parametri.Tipo == "RateTiger") d.Pubblicate = d.Residue;
            model.CambiaDisponibilita(d);
        }

        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            model.InviaDisponibilita();
        }

        private void InviaBr(object sender, RoutedEventArgs e)
        {
            // Only RateTiger and HotelBB send booking rules; HotelBB reloads the availability
            // dates before sending.
            if (model.Parametri.Tipo != "RateTiger" && model.Parametri.Tipo != "HotelBB") return;
            if (model.Parametri.Tipo == "HotelBB") model.CaricaDateDisponibilita();
            model.InviaBookingRulesPeriodo();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.inviodate();
        }

        private void Button_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click sends through the scheduler variant instead of the normal send.
            model.InviaDisponibilitaScheduler();
        }

        private void StopSell(object sender, RoutedEventArgs e)
        {
            DateTime d = DateTime.Now;
            // The chosen day becomes both start and end of the range, and each filtered room type
            // except Id 0 gets a row with zero published and zero remaining.
            InputBox i = new InputBox("Data di StopSell",d,TipoTexbox.Data);
            i.ValoreData = d;
            if (i.ShowDialog())
            {
                d = i.ValoreData;
                model.Parametriinvio.DataInizio = d;
                model.Parametriinvio.DataFine = d;
                model.CaricaDateDisponibilita();
                // The loaded list is replaced rather than extended, so only the zero rows remain
                // in it.
                model.Parametriinvio.ListaDisponibilita = new System.Collections.ObjectModel.ObservableCollection<Disponibilita>();
                foreach (var r in model.ListaTipologieFiltro.Where(x => x.Id != 0))
                {
                    Disponibilita di = new Disponibilita();
                    di.Data = d;
                    di.DataFine = d;
                    di.Pubblicate = 0;
                    di.Residue = 0;
                    di.IdTipologieRisorse = r.Id;
                    model.Parametriinvio.ListaDisponibilita.Add(di);
                }
                model.InviaDisponibilita();
            }
            

        }

        private void InvioJollyZenvador(object sender, RoutedEventArgs e)
        {
            JollyZenvador n = new JollyZenvador() { DallaData = DateTime.Now, AllaData = DateTime.Now.AddDays(1) };
            WPFJollyZenvador w = new WPFJollyZenvador(n);
            w.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            // This ShowDialog returns the edited JollyZenvador, or null when nothing is confirmed,
            // and null skips sending.
            n = w.ShowDialog();

            if (n != null)
            {
                model.Parametriinvio.DataInizio = n.DallaData;
                model.Parametriinvio.DataFine = n.AllaData;
                model.Parametriinvio.ListaDisponibilita = new System.Collections.ObjectModel.ObservableCollection<Disponibilita>();
                // Both ends of the range are included: with the default range of today to
                // tomorrow, the loop yields two rows.
                for (DateTime d = n.DallaData; d <= n.AllaData; d = d.AddDays(1))
                {
                    Disponibilita di = new Disponibilita();
                    di.Data = d;
                    di.Residue = n.Operazione;
                    // Every row carries the fixed type id 9999 and the chosen operation as bridator
                    // remaining value.
                    di.IdTipologieRisorse = 9999;
                    model.Parametriinvio.ListaDisponibilita.Add(di);
                }
                model.InviaDisponibilita();
            }
        }
    }
}
