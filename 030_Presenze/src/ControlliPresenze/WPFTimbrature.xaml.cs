using System;
using System.Windows;

namespace Presenze.ControlliPresenze
{
    /// <summary>
    /// Timbrature del giorno (F5 sulle ore ordinarie): entrata e uscita del mattino e del
    /// pomeriggio; la conferma scrive nel giorno le ore lavorate
    /// </summary>
    public partial class WPFTimbrature : Window
    {
        private readonly Presenze.Model.Presenze presenza;

        public WPFTimbrature(UCPresenzeGiorno giorno)
        {
            InitializeComponent();
            presenza = giorno.DataContext as Presenze.Model.Presenze;
            txbGiorno.Text = presenza?.Giorno;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (presenza != null)
                presenza.Valore = Ore(txtEntrata1.Text, txtUscita1.Text) + Ore(txtEntrata2.Text, txtUscita2.Text);
            DialogResult = true;
        }

        /// <summary>
        /// Ore e centesimi tra entrata e uscita (08:00-12:30 dà 4,50); zero se manca una delle due
        /// o l'uscita non segue l'entrata
        /// </summary>
        private static decimal Ore(object entrata, object uscita)
        {
            if (entrata is TimeSpan dalle && uscita is TimeSpan alle && alle > dalle)
                return Math.Round((decimal)(alle - dalle).TotalHours, 2);
            return 0;
        }
    }
}
