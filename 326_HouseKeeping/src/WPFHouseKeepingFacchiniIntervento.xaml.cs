using HouseKeeping.Model;
using HouseKeeping.VVModel;
using System.Windows;


namespace HouseKeeping
{
    public partial class WPFHouseKeepingFacchiniIntervento : Window
    {
        HouseKeepingVVM model;

        public WPFHouseKeepingFacchiniIntervento(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // Only OK sets a true result; closing any other way leaves it false for the caller.
            DialogResult = true;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // A type already set is kept; otherwise a stay with no end or ending on bridator start day
            // is a change (C), anything longer an intervention (I).
            if (string.IsNullOrEmpty(model.HouseKeepingDettaglioCorrente.Tipo))
                if (model.LFMCorrente.DataFine == null || model.LFMCorrente.DataFine == model.LFMCorrente.DataInizio)
                    model.HouseKeepingDettaglioCorrente.Tipo = "C";
                else
                    model.HouseKeepingDettaglioCorrente.Tipo = "I";
            txtDescrizione.Focus();
        }
    }
}
