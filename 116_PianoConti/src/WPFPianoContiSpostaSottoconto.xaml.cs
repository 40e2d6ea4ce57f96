using Controlli;
using Libreria;
using PianoConti.VVModel;
using Main;
using System.Windows;

namespace PianoConti
{
    /// <summary>
    /// Formcontrollo di tipo Finestra
    /// 
    /// Permette di spostare un sottoconto
    /// </summary>
    public partial class WPFPianoContiSpostaSottoconto : Window
    {
        /// <summary>
        /// Definisce il ViewModel della classe
        /// </summary>
        private PianoContiVVM model = null;

        /// <summary>
        /// Costruttore della classe
        /// </summary>
        public WPFPianoContiSpostaSottoconto() { }

        /// <summary>
        /// Constructor della classe
        /// </summary>
        /// <param name="model">ViewModel della classe</param>
        public WPFPianoContiSpostaSottoconto(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings resolve against the module's shared view model, so the choice made here is
            // visible to the caller after the dialog closes.
            this.DataContext = model;
        }

        #region Metodi

        /// <summary>
        /// Porta il focus sulla selezione del conto
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set on Loaded because the control cannot take focus before the window is
            // shown.
            cmbConto.Focus();
        }

        /// <summary>
        /// Permette l'uscita dalla maschera senza salvare
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Permette l'uscita dalla maschera salvando
        /// </summary>
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult also closes the window and returns true from ShowDialog. It
            // throws if the window was opened with Show instead of ShowDialog.
            this.DialogResult= true;
        }
        #endregion Metodi
    }
}
