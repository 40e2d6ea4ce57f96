/*
 * Shows one day's presence record, the Presenze model passed to the constructor and used as
 * DataContext, with the day label and the ordinary-hours box. Leaving the ordinary-hours box
 * raises VerificaOreUCPresenzeCodice for a day that has a type, and F5 in that box opens the
 * WPFTimbrature dialog.
 */
using Libreria;
using Controlli.Command;
using Presenze.Model;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Presenze.ControlliPresenze
{
    /// <summary>
    /// Logica di interazione per UCPresenzeGiorno.xaml
    /// </summary>
    public partial class UCPresenzeGiorno : UserControl
    {
        /* Gestione componente */
        public UCPresenzeGiorno()
        {
            InitializeComponent();
        }

        public UCPresenzeGiorno(Presenze.Model.Presenze model)
        {
            InitializeComponent();
            DataContext = model;
            // The command raises the same event and can always execute; the parameterless
            // constructor leaves it unset.
            VerificaOreUCPresenzeCodiceCommand = new DelegateCommand((object o) => VerificaOreCommand(), (object o) => true);
            if (InfoGlobali.LicenzaUso == "29")
            {
                txbGiorno.FontWeight = FontWeights.Bold;
                txtOrdinarie.FontWeight = FontWeights.Bold;
            }
        }

        public event EventHandler VerificaOreUCPresenzeCodice;
        private void VerificaOreCommand()
        {
            VerificaOreUCPresenzeCodice(this, EventArgs.Empty);
        }
        public DelegateCommand VerificaOreUCPresenzeCodiceCommand { get; private set; }
        private void txtOrdinarie_LostFocus(object sender, RoutedEventArgs e)
        {
            Presenze.Model.Presenze presenza = DataContext as Presenze.Model.Presenze;
            if (presenza == null)
                return;

            // No hours check is raised when TipoPresenze is null or zero, nor while Shift is held.
            if (presenza.TipoPresenze.IsNullOrZero())
                return;

            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            VerificaOreCommand();
        }

        private void txtOrdinarie_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (e.Key == Key.F5)
            {
                // F5 opens the timbrature dialog modally, handing it this day control.
                WPFTimbrature t = new WPFTimbrature(this);
                t.ShowDialog();
                if(!t.DialogResult.HasValue || !t.DialogResult.Value)
                    return;
            }
        }
    }
}
