/*
 * Sets up the housekeeping page. It builds the shared HouseKeepingVVM on a new
 * HouseKeepingProvider and gives it the screen stack and the StackBottoni panel. It then marks
 * "Gestione" as the active button and makes UCHouseKeepingVisualizza the first screen, both on the
 * stack and in zenrelorGrid1.
 */
using Controlli;
using HouseKeeping.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace HouseKeeping
{
    public partial class Page1 : Page
    {
        HouseKeepingVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.HouseKeepingProvider provider = new DataAccess.HouseKeepingProvider();
            model = new HouseKeepingVVM(provider);
            // The stack holds every open screen; 20 is only bridator starting capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.Pannello = StackBottoni;
            model.CreaPannello();

            model.Pannello.BottoneAttivo = "Gestione";
            UCHouseKeepingVisualizza frm = new UCHouseKeepingVisualizza(model);
            model.ListaUC.Push(frm);
            zenrelorGrid1.Children.Add(frm);

            // RichiamoGestioneFacchini runs only when swFacchino is set, and only after the first
            // screen is already on the stack and in the grid.
            if (model.swFacchino)
                model.RichiamoGestioneFacchini();
        }
    }
}
