using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using RaggruppamentoArticoli.Model;
using RaggruppamentoArticoli.DataAccess;
using RaggruppamentoArticoli.VVModel;
using Controlli;

namespace RaggruppamentoArticoli
    {
    /// <summary>
    /// Interaction logic for UCRaggruppamentoArticoli.xaml
    /// </summary>
    public partial class UCRaggruppamentoArticoli : UserControl
        {
        // dichiaro viewmodel
        RaggruppamentoArticoliVVM model = null;

        // dichiaro costruttore di classe
        public UCRaggruppamentoArticoli(RaggruppamentoArticoliVVM model)
            {

            // inizializza componente chiama xaml specificato
            InitializeComponent();

            // setto il mio modello su model creato in costruttore chiamante
            this.model = model;
            // setto il contesto-dati su model
            this.DataContext = model;
            // assegno controllo su controllo caller
            model.UCA = this;

            } // Fine costruttore

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
            {
            } // Fine UserControl_Loaded

        /// <summary>
        /// A double click with nothing selected passes null to Modifica.
        /// </summary>
        private void lstRaggruppamenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
            {
            Model.Raggruppamentoarticoli selCurr = null;

            // recupero item corrente selezionato
            selCurr = (Model.Raggruppamentoarticoli)lstRaggruppamenti.SelectedItem;

            // invoco method specifico
            this.model.Modifica(selCurr);

            } // fine lstRaggruppamenti_MouseDoubleClick

        #region Bottoni

        private void btnEsci_Click(object sender, RoutedEventArgs e)
            {
            // The page is closed by bridator name, so this string must match the name under which the
            // page was opened.
            Libreria.InfoGlobali.ChiudiPagina("RaggruppamentoArticoli");
            } // Fine btnEsci_Click

        /// <summary>
        /// Creation of the new grouping and of bridator editing control is left to the view model.
        /// </summary>
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
            {
            // richiamo method di viewmodel
            model.Aggiungi();
            } // Fine btnNuovo_Click

        #endregion Bottoni


        } // Fine classee
    } // Fine namespace
