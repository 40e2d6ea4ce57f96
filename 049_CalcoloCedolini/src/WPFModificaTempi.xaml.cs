/*
 * Lets the user edit the slip's paid hours, paid days, deduction days and worked days: the
 * constructor copies them into text boxes, Ok parses them back onto CedolinoCorrente, and Esci
 * closes with the slip left as it was.
 */
using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The slip's times as computed from attendance; Ok keeps the edited ones and marks them as edited, so the calculation restores them.
    /// </summary>
    public partial class WPFModificaTempi : Window
    {
        private readonly CalcoloCedoliniVVM model;

        public WPFModificaTempi(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // The ?. turns a null value into an empty box instead of failing.
            txtOreRetribuite.Text = model.CedolinoCorrente.OreRetribuite?.ToString();
            txtGiorniRetribuiti.Text = model.CedolinoCorrente.GiorniRetribuiti?.ToString();
            txtGiorniDetrazioni.Text = model.CedolinoCorrente.GiorniDetrazioni?.ToString();
            txtGiorniLavorati.Text = model.CedolinoCorrente.GiorniLavorati?.ToString();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            var c = model.CedolinoCorrente;
            c.OreRetribuite = Libreria.FunzioniNumeriche.ToDecimal(txtOreRetribuite.Text);
            c.GiorniRetribuiti = Libreria.FunzioniNumeriche.ToDecimal(txtGiorniRetribuiti.Text);
            // Deduction days are a whole number, so they go through ToInt, while the other three
            // are read as decimals.
            c.GiorniDetrazioni = Libreria.FunzioniNumeriche.ToInt(txtGiorniDetrazioni.Text);
            c.GiorniLavorati = Libreria.FunzioniNumeriche.ToDecimal(txtGiorniLavorati.Text);
            // Set on every Ok, even when no box was changed.
            c.swTempiModificati = true;
            Close();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => Close();
    }
}
