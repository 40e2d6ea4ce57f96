/*
 * A WPF user control that edits the preparation state of the single room in ItemCorrente, chosen
 * from the floor report list. Aggiorna fills in the description texts from the chosen preparation
 * Ids and then saves. Cancella clears every preparation field and saves. A new preparation note
 * can be added through an input dialog.
 */
using Controlli;
using HouseKeeping.Context;
using HouseKeeping.Model;
using HouseKeeping.Repository;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Documenti;
using Main;
using NotoPreNo.Utility;
using NotoPreNo.Model;
using NotoPreNo.VVModel;


using HouseKeeping.Utility;
using NotoPreNo.Interfacce;
using HouseKeeping.VVModel;

namespace HouseKeeping
{
    /// <summary>
    /// Logica di interazione per UCHouseKeepingRapportoPianiGestione.xaml
    /// </summary>
    public partial class UCHouseKeepingRapportoPianiGestione : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingRapportoPianiGestione()
        {
            InitializeComponent();
        }

        public UCHouseKeepingRapportoPianiGestione(HouseKeepingVVM model)
        {
            InitializeComponent();
            
            this.model = model;                
            this.DataContext = model;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Each set Id must exist in ListaPreparazioneCamere, because First throws when nothing
            // matches; an Id without a value leaves its text unchanged.
            if (model.ItemCorrente.IdPreparazionePrecedente.HasValue) model.ItemCorrente.PCPreparata = model.ListaPreparazioneCamere.First(x => x.Id == model.ItemCorrente.IdPreparazionePrecedente).Descrizione;
            if (model.ItemCorrente.IdMovimentazione.HasValue) model.ItemCorrente.PCPreparazione = model.ListaPreparazioneCamere.First(x => x.Id == model.ItemCorrente.IdMovimentazione).Descrizione;
            
            model.AggiornaRapporto();
        }

        /// <summary>
        /// Clears every preparation field of the room, including bridator state, and saves the cleared
        /// entry.
        /// </summary>
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // All fields are set to null before AggiornaRapporto, so the saved entry holds no
            // preparation at all.
            model.ItemCorrente.PCswCambio = null;
            model.ItemCorrente.IdPreparazionePrecedente = null;
            model.ItemCorrente.IdMovimentazione = null;
            model.ItemCorrente.PCPreparata = null;
            model.ItemCorrente.PCPreparazione = null;
            model.ItemCorrente.PCNote = null;
            model.ItemCorrente.Stato = null;
            model.ItemCorrente.PCStato = null;
            model.ItemCorrente.PCMovimentazione = null;

            model.AggiornaRapporto();
        }

        private void btnAddPreparazione_Click(object sender, RoutedEventArgs e)
        {
            InputBox inputBox = new InputBox("Nuova nota preparazione camere", TipoTexbox.Stringa, 30);
            inputBox.ShowDialog();
            // Only an explicit false result stops here; the entered text is then passed on as a
            // string.
            if (inputBox.DialogResult == false) return;

            model.AggiungiNotaPreparazioneCamere(inputBox.Valore.ToString());
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Leaves through EsciPage, unlike the other controls in this group, which use
        /// EsciPageInterna or reload first.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPage();
        }
    }
}
