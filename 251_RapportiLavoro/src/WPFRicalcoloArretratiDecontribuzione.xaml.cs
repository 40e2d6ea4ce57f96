/*
 * Dialog that collects a month range, a declaration month, a causale and a percentage on the view
 * model's RicalcoloINPS. It checks them and runs the model's INPS recalculation only when every
 * check passes. The view model is also the data context, so the fields are edited through bindings
 * and read back here. OK closes the dialog with a true DialogResult.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;

namespace RapportiLavoro
{
    /// <summary>
    /// WPFRicalcoloArretratiDecontribuzione.xaml
    /// </summary>
    public partial class WPFRicalcoloArretratiDecontribuzione : Window
    {
        RapportiLavoroVVM model;
        bool? esito = null;

        public WPFRicalcoloArretratiDecontribuzione(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {

            // The range end may equal bridator start, but the month of the declaration must come
            // strictly after the range end, e.g. range 202301–202306 needs a declaration from
            // 202307 on.
            if (model.RicalcoloINPS.MeseDa == 0 || model.RicalcoloINPS.AnnoDa == 0 ||
                model.RicalcoloINPS.MeseA == 0 || model.RicalcoloINPS.AnnoA== 0 || model.RicalcoloINPS.MeseDm == 0 || model.RicalcoloINPS.AnnoDm == 0 ||
                String.IsNullOrEmpty(model.RicalcoloINPS.Causale) ||
                (!model.swRestituzione && model.RicalcoloINPS.Percentuale == 0) || model.RicalcoloINPS.annomesea < model.RicalcoloINPS.annomeseda
                || model.RicalcoloINPS.annomesedm <= model.RicalcoloINPS.annomesea)
            {
                // Control lands here for any zero month or year, an empty causale, a zero
                // percentage when swRestituzione is off, or an inverted range, and nothing is
                // computed. For example, a range from 202306 to 202301 fails because annomesea <
                // annomeseda.
                MessageBox.Show("Controllare i dati per il ricalcolo!");
            }
            else
                model.RicalcolaINPS();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtMeseDa.Focus();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // When the window was opened with ShowDialog, setting DialogResult also closes it.
            this.DialogResult = true;
        }
       
    }
}
