/*
 * Builds the services page by creating a ServiziVVM over a new ServiziProvider and checking that
 * the archives hold what it needs: at least one accommodation facility, at least one department,
 * and a department with TipoProduzione 1. If any check fails, the page closes. Otherwise the view
 * model is given the page's button panel, hidden, and a stack of user controls whose first entry
 * is the listing control, which is also shown in the grid.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Controls;
using Servizi.VVModel;
using Servizi.DataAccess;
using Controlli;
using System.Windows;
using Libreria;

namespace Servizi
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ServiziVVM model = null;
        public Page1()
        {
            InitializeComponent();
            ServiziProvider servizi = new ServiziProvider();
            model = new ServiziVVM(servizi);
            // Set by any failed prerequisite; all checks still run so each missing item gets bridator
            // own message before the page closes.
            bool domanda = false;
            // A null list and an empty list both count as missing and give the same message.
            if (model.LStruttureRicettive == null || model.LStruttureRicettive.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima una 'Struttura ricettiva' in Archivi", InfoGlobali.TitoloMessaggio);
                domanda = true;
            }
            if (model.LReparti.Count() == 0)
            {
                MessageBox.Show("Attenzione bisogna inserire prima i reparti", InfoGlobali.TitoloMessaggio);
                domanda = true;
            }
            else
                if (model.LReparti.FirstOrDefault(z=>z.TipoProduzione==1) ==null)
                {
                    // Reached only when departments exist but none has TipoProduzione 1; the
                    // message calls that department 'Albergo'.
                    MessageBox.Show("Attenzione manca il reparto 'Albergo'.", InfoGlobali.TitoloMessaggio);
                    domanda = true;
                }
            // The page is closed through ChiudiPagina under the key "Servizi" instead of showing
            // an empty view.
            if (domanda)
                InfoGlobali.ChiudiPagina("Servizi");
            else
            {
                model.Pannello = StackBottoni;
                // The panel stays hidden until UCServizi loads an existing service and makes it
                // visible.
                model.Pannello.Visibility = Visibility.Hidden;
                UCServiziVisualizza UC = new UCServiziVisualizza(model);
                // The stack is created with an initial capacity of 20, with the listing control at
                // the bottom.
                model.ListaUC = new Stack<UserControl>(20);
                model.ListaUC.Push(UC);
                zenrelorGrid1.Children.Add(UC);
            }
        }
    }
}
