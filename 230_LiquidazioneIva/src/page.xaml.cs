/*
 * A page that builds the data provider, the view-model and the main user control, then places that
 * control in the grid.
 */
using System.Collections;
using System.Collections.Generic;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica;
using LibreriaContabilita;
using LiquidazioneIva.DataAccess;
using LiquidazioneIva.VVModel;
using Controlli;


namespace LiquidazioneIva
{
    public partial class Page1 : Page
    {
        private LiquidazioneIvaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            var LIP = new LiquidazioneIvaProvider();
            this.model = new LiquidazioneIvaVVM(LIP);
            UCLiquidazioneIva UCLI = new UCLiquidazioneIva(model);

            // The stack holds the user controls shown, with room for 20 before it grows; the main
            // control sits at the bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCLI);

            zenrelorGrid1.Children.Add(UCLI);
        }
    }
}
