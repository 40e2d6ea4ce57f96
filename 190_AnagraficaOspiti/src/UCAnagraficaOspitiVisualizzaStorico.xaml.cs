/*
 * History view bound to the shared view model: its list holds Prenotazioni rows, and a double
 * click opens the chosen one in the main window's Prenotazioni page, while the buttons forward to
 * the model's filter, charge analysis and exit actions.
 */
using AnagraficaOspiti.DataAccess;
using AnagraficaOspiti.Model;
using AnagraficaOspiti.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaOspitiVisualizzaStorico.xaml
    /// </summary>
    public partial class UCAnagraficaOspitiVisualizzaStorico : UserControl
    {
        AnagraficaOspitiVVM model = null;
        public UCAnagraficaOspitiVisualizzaStorico()
        {
            InitializeComponent();
        }
        public UCAnagraficaOspitiVisualizzaStorico(AnagraficaOspitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;            
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaAuguriFiltro();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.EsciPageSecondaria();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if(listView1.SelectedItem ==null) return;

            Prenotazioni p = listView1.SelectedItem as Prenotazioni;
            
            // The row's Progressivo goes as the first argument of the call; the other two are
            // null.
            object page =Main.MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazione", new object[] { p.Progressivo, null, null });            
        }

        private void Analisi_Click(object sender, RoutedEventArgs e)
        {
            model.AnalisiAddebiti();
        }
    }
}
