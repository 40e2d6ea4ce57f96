/*
 * Builds the resources view model from a RisorseProvider and checks that both of its lists,
 * ListaSR and ListaTR, have entries. If either is empty, the page shows a message for each missing
 * list and closes itself. Otherwise it places a UCRisorseVisualizza in the grid and also pushes it
 * as the first entry of the model's ListaUC stack.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Controls;
using System.Windows;
using Libreria;

namespace Risorse
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private Risorse.VVModel.RisorseVVM model = null;
        public Page1()
        {
            InitializeComponent();

            // VERIFICA TABELLE NECESSARIE            
            DataAccess.RisorseProvider appoProvider = new Risorse.DataAccess.RisorseProvider();
            model = new Risorse.VVModel.RisorseVVM(appoProvider);
            // Both checks run before anything is decided, so if both lists are empty the user sees
            // two messages and the page is closed only once.
            bool swErrori = false;
            if (model.ListaSR == null || model.ListaSR.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima una 'Struttura ricettiva' in Archivi.", InfoGlobali.TitoloMessaggio); swErrori = true;
            }
            if (model.ListaTR.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima le tipologie risorse.", InfoGlobali.TitoloMessaggio); swErrori = true;
            }

            if (swErrori) InfoGlobali.ChiudiPagina("Risorse");
            else
            {
                UCRisorseVisualizza appo = new UCRisorseVisualizza(model);
                // The stack starts with the list view at its bottom. Its capacity of 20 only sets
                // the initial size and does not limit the stack.
                model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
                model.ListaUC.Push(appo);
                zenrelorGrid1.Children.Add(appo);
            }

        }


    }
}
