/*
 * TFR choice panel backed by RapportiLavoroVVM. With the view-model constructor, the model also
 * becomes the DataContext. Both buttons call CaricaDatiSceltaTfr and differ only in the flag:
 * btnTutte passes false, btnSingola passes true.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiSceltaTfr.xaml
    /// </summary>
    public partial class UCRapportiSceltaTfr : UserControl
    {
        public RapportiLavoroVVM model { get; set; }
        public UCRapportiSceltaTfr()
        {
            InitializeComponent();
        }
        public UCRapportiSceltaTfr(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void btnTutte_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDatiSceltaTfr(false);
        }

        private void btnSingola_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDatiSceltaTfr(true);
        }
    }
}
