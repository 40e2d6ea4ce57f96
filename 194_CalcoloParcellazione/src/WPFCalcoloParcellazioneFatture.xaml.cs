/*
 * Invoice issue dialog over the shared view model. It reads or overrides the last invoice number
 * kept by the library's numbering store, keyed by company code and document year.
 */
using CalcoloParcellazione.DataAccess;
using CalcoloParcellazione.VVModel;
using CodiceNumerazione = Libreria.Varie;
using System;
using System.Windows;
using System.Windows.Controls;

namespace CalcoloParcellazione
{
    public partial class WPFCalcoloParcellazioneFatture : Window
    {
        CalcoloParcellazioneVVM model = null;

        public WPFCalcoloParcellazioneFatture(CalcoloParcellazioneVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void txtData_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the date field re-reads the last number for the year of DataDocumento, so
            // moving the date into another year switches the numbering sequence.
            model.UltimoNumero = Libreria.Varie.GetNumerazione("FATTPARC", model.StudioCorrente.CodiceAzienda, 1, model.DataDocumento.Year, 1, null, false);
        }

        private void btnNumero_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox lib = new Controlli.InputBox("Imposta il numero");
            lib.ShowDialog();
            if (lib == null || string.IsNullOrEmpty(lib.Valore.ToString()))
                return;

            // Convert.ToInt16 only fits values up to 32767; non-numeric text or larger numbers
            // raise an exception, and nothing here catches it.
            model.UltimoNumero = Convert.ToInt16(lib.Valore);
            Libreria.Varie.PutNumerazione("FATTPARC", model.StudioCorrente.CodiceAzienda, 1, model.DataDocumento.Year, 1, null, model.UltimoNumero);
        }
    }
}
