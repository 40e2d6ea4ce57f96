/*
 * A WPF user control that moves floor-report rooms in bulk to another sector or another maid.
 * AggiornaRapporto saves whatever is in ItemCorrente, so each loop makes one room current, changes
 * its Id and display text, and saves it. ItemCorrente is cleared afterwards. Leaving resets two
 * flags and reloads the report and sectors before returning.
 */
using Controlli;
using HouseKeeping.Context;
using HouseKeeping.Model;
using HouseKeeping.Repository;
using Libreria;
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
    /// Logica di interazione per UCHouseKeepingRapportoPianiRiorganizza.xaml
    /// </summary>
    public partial class UCHouseKeepingRapportoPianiRiorganizza : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingRapportoPianiRiorganizza()
        {
            InitializeComponent();
        }

        public UCHouseKeepingRapportoPianiRiorganizza(HouseKeepingVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Both flags are set before Carica and RicaricaSettori run, so the reload sees these
            // values.
            model.swCalcolo = false;
            model.swEsclusioneStampaCamereVuote = true;

            model.Carica();
            model.RicaricaSettori();
            model.EsciPage();
        }
        
        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {          
            // Nothing happens until a destination sector is chosen.
            if (model.SettoreDestinazione == null) return;
                
            // With an empty selection the loop saves nothing, but ItemCorrente is still cleared.
            if(listView1.SelectedItems != null)
            {
                foreach (var item in listView1.SelectedItems)
                {
                    // AggiornaRapporto works on ItemCorrente, so each room must be set as current
                    // before bridator save.
                    model.ItemCorrente = item as Model.Housekeeping;
                    model.ItemCorrente.IdSettore = model.SettoreDestinazione.Id;
                    // The Id and the displayed code are set together, so the list shows the new
                    // sector without a reload.
                    model.ItemCorrente.CodiceSettore = model.SettoreDestinazione.Sigla;

                    model.AggiornaRapporto();                    
                }

                // No room stays current after the bulk update.
                model.ItemCorrente = null;
            }
        }

        private void btnConfermaCameriera_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens until a destination maid is chosen.
            if (model.CamerieraDestinazione == null) return;

            if (listView1.SelectedItems != null)
            {
                foreach (var item in listView1.SelectedItems)
                {
                    model.ItemCorrente = item as Model.Housekeeping;
                    model.ItemCorrente.IdTecnicoDestinatario = model.CamerieraDestinazione.Id;
                    // The Id and the maid's full name are both updated, so the list text matches
                    // the new assignment.
                    model.ItemCorrente.DescrizioneCameriera = model.CamerieraDestinazione.NomeCompleto;

                    model.AggiornaRapporto();
                }

                model.ItemCorrente = null;
            }
        }

        private void btnConfermaCamerieraSettore_Click(object sender, RoutedEventArgs e)
        {
            if (model.SettoreDestinazione == null || model.CamerieraDestinazione == null) return;

            // This loop goes through every listed room, not just the selection. With destination
            // sector 3, a room in sector 3 gets the maid and is saved, while a room in sector 4 is
            // left untouched.
            foreach (var item in listView1.Items)
            {
                // Every room becomes current in turn, even one that is then skipped, so
                // ItemCorrente is reset to null after the loop.
                model.ItemCorrente = item as Model.Housekeeping;

                if (model.ItemCorrente.IdSettore == model.SettoreDestinazione.Id)
                {
                    model.ItemCorrente.IdTecnicoDestinatario = model.CamerieraDestinazione.Id;
                    model.ItemCorrente.DescrizioneCameriera = model.CamerieraDestinazione.NomeCompleto;

                    model.AggiornaRapporto();
                }
            }

            model.ItemCorrente = null;
        }
    }
}
