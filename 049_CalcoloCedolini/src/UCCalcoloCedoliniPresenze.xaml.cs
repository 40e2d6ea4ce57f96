/*
 * Hosts the attendance grid for the current employee, built by a UCPresenzeGestione on the model's
 * PresenzeVVM when the view loads. The rest-day button appears when the employee's TipoPresenze is
 * 2. The btnIxtera button appears only for one fixed mix of licence, database name and company
 * code, and passes this view and the stored manager to RicalcoloNewgam.
 */
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;
using Libreria;
using Presenze;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniPresenze.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniPresenze : UserControl
    {
        CalcoloCedoliniVVM model;
        /// <summary>
        /// Set in UserControl_Loaded and passed to RicalcoloNewgam.
        /// </summary>
        UCPresenzeGestione ucGestione;

        public UCCalcoloCedoliniPresenze()
        {
            InitializeComponent();
        }

        public UCCalcoloCedoliniPresenze(CalcoloCedoliniVVM model)
            : this()
        {
            this.model = model;
            DataContext = model;
            // All three conditions must hold: this licence value, a database name containing this
            // text in any case, and company code 1236.
            if (InfoGlobali.LicenzaUso == "834" && InfoGlobali.DatabaseCorrente.ToLower().Contains("velsavio") && model.AziendaCorrente.Codice == 1236)
                btnIxtera.Visibility = Visibility.Visible;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The manager loads the days into griglia; it is kept in ucGestione for the btnIxtera
            // click.
            var c = new UCPresenzeGestione(model.PresenzeVVM);
            c.CaricaGiorni(griglia);
            if (model.DipendenteCorrente.TipoPresenze == 2)
                btnRiposi.Visibility = Visibility.Visible;
            ucGestione = c;
        }

        private void btnIxtera_Click(object sender, RoutedEventArgs e)
        {
            model.RicalcoloNewgam(this,ucGestione);
        }
    }
}
