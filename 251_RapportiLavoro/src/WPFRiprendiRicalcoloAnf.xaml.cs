/*
 * Dialog over the view model's ANF recalculation, where calculate runs RicalcolaAnf.
 * Double-clicking a month lets the user overwrite its computed amount through an input box. The
 * total difference is then summed again and the model is asked to refresh its ANF data.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;

namespace RapportiLavoro
{
    /// <summary>
    /// WPFRicalcoloAnf.xaml
    /// </summary>
    public partial class WPFRicalcoloAnf : Window
    {
        RapportiLavoroVVM model;
        bool? esito = null;

        public WPFRicalcoloAnf(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcolaAnf();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtMeseDa.Focus();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
        }

        private void ModificaDatoAnf(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected does nothing.
            if (lstMesi.SelectedItem == null) return;
            MesiAnf x = lstMesi.SelectedItem as MesiAnf;
            InputBox box = new InputBox("Valore calcolato",x.ImportoCalcolato,TipoTexbox.Valuta,4);
            box.ShowDialog();
            x.ImportoCalcolato=box.ValoreDecimale;
            // Differenza becomes the sum of every month's Differenza before AggiornaDatiAnf runs.
            // For example, months at 10, -4 and 6 give 12.
            model.RicalcoloAnf.Differenza=model.RicalcoloAnf.ListaMesi.Select(x=> x.Differenza).Sum();
            model.AggiornaDatiAnf();
        }
    }
}
