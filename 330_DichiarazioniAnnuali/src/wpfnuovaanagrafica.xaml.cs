/*
 * Edits an Anagrafica bound as DataContext. Confirm requires a tax code, sets RagionprineVane from
 * surname and name for natural persons, saves through PutAnagrafica and closes; cancel closes
 * without saving.
 */
using GestioneAnagrafica.Model;
using System;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Interaction logic for WPFNuovaAnagrafica.xaml
    /// </summary>
    public partial class WPFNuovaAnagrafica : Window
    {
        /// <summary>
        /// This initial object is replaced by the constructor argument.
        /// </summary>
        Anagrafica anagrafica = new Anagrafica();
        public WPFNuovaAnagrafica(Anagrafica anagrafica)
        {
            InitializeComponent();
            this.anagrafica = anagrafica;
            this.DataContext = anagrafica;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (String.IsNullOrEmpty(anagrafica.CodiceFiscale))
            {
                MessageBox.Show("Inserire il codice fiscale del percipiente");
                return;
            }
            // For a natural person the name is built as "Cognome Nome", for example "Rossi Mario".
            if ((GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto)))
                anagrafica.RagionprineVane = anagrafica.Cognome + " " + anagrafica.Nome;
            GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Clears only this window's field; the caller's object keeps whatever the bindings
            // already wrote into it.
            anagrafica = null;
            Close();
        }
    }
}
