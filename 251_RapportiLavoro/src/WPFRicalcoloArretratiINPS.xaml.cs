/*
 * Variant of the INPS arrears dialog that serves two modes, chosen by the view model's
 * swRestituzione flag. In restitution mode the percentage, qualification and activity inputs are
 * hidden and the code field is shown; otherwise it is the reverse. The same checks guard the
 * calculate button, which then calls RestituzioneINPS or RicalcolaINPS according to the mode. A
 * delete button drops the ticked months from the list.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;

namespace RapportiLavoro
{
    /// <summary>
    /// WPFRicalcoloArretratiINPS.xaml
    /// </summary>
    public partial class WPFRicalcoloArretratiINPS : Window
    {
        RapportiLavoroVVM model;
        bool? esito = null;

        public WPFRicalcoloArretratiINPS(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // The flag is read only here, so changing it while the window is open does not change
            // which fields are visible.
            if (model.swRestituzione)
            {
                lblPercentuale.Visibility=Visibility.Collapsed;
                txtPercentuale.Visibility = Visibility.Collapsed;
                cbTutti.Visibility= Visibility.Collapsed;
                lblQualifica.Visibility= Visibility.Collapsed;
                txtQualifica.Visibility= Visibility.Collapsed;
                lblAttivita.Visibility= Visibility.Collapsed;
                cmbattivitaaziendali.Visibility = Visibility.Collapsed;
            }
            else
            {
                lblCodice.Visibility=Visibility.Collapsed;
                txtCodice.Visibility=Visibility.Collapsed;
            }
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {

            // The percentage is required only outside restitution mode, which matches the
            // percentage field being hidden in that mode. The declaration month must come strictly
            // after the range end.
            if (model.RicalcoloINPS.MeseDa == 0 || model.RicalcoloINPS.AnnoDa == 0 ||
                model.RicalcoloINPS.MeseA == 0 || model.RicalcoloINPS.AnnoA== 0 || model.RicalcoloINPS.MeseDm == 0 || model.RicalcoloINPS.AnnoDm == 0 ||
                String.IsNullOrEmpty(model.RicalcoloINPS.Causale) ||
                (!model.swRestituzione && model.RicalcoloINPS.Percentuale == 0) || model.RicalcoloINPS.annomesea < model.RicalcoloINPS.annomeseda
                || model.RicalcoloINPS.annomesedm <= model.RicalcoloINPS.annomesea)
            {
                MessageBox.Show("Controllare i dati per il ricalcolo!");
            }
            else if (model.swRestituzione)
                model.RestituzioneINPS();
            else
                model.RicalcolaINPS();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtMeseDa.Focus();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
        }
        private void btnElimina_Click(object sender, RoutedEventArgs e)
        {
            // Replaces ListaMesi with a new collection holding only the unselected months, instead
            // of removing items in place. For example, five months with two ticked leaves three.
            model.RicalcoloINPS.ListaMesi = new ObservableCollection<Rapportilavoroinfoagg>(model.RicalcoloINPS.ListaMesi.Where(o => o.Selezione == false));
        }
    }
}
