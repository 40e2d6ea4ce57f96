/*
 * Modal dialog that collects ANF print options on a shared RapportiLavoroVVM and reports through
 * its own ShowDialog whether printing may go ahead. The confirm handler checks the chosen
 * TipoStampaANF and the dates that type needs before setting esito to true; the cancel handler
 * sets it to false.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFANF.xaml
    /// </summary>
    public partial class WPFANF : Window
    {
        RapportiLavoroVVM model;
        public WPFANF(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }
        /// <summary>
        /// This stays null when the window closes without either button, for example from the title
        /// bar, so callers can get three results.
        /// </summary>
        bool? esito = null;
        /// <summary>
        /// This hides Window.ShowDialog, so esito is returned only when the method is called
        /// through a WPFANF reference.
        /// </summary>
        public bool? ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {


            // With no print type chosen, the dialog closes and reports false instead of asking for
            // one.
            if (model.TipoStampaANF == null)
                esito = false;
            else
            {
                // Type V needs DataVariazioneNucleo, and any other type needs both ends of the
                // period. A missing value shows a message and returns, which keeps the window
                // open.
                if (model.TipoStampaANF.Codice == "V")
                {
                    if (model.DataVariazioneNucleo == null)
                    {
                        System.Windows.MessageBox.Show("Immettere la data di Variazione Nucleo");
                        return;
                    }
                }
                else
                {
                    if (model.PeriodoDaAnf == null || model.PeriodoAAnf == null)
                    {
                        System.Windows.MessageBox.Show("Immettere il periodo di validità");
                        return;
                    }
                }
                esito = true;
            }

            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
            Close();
        }
    }
}
