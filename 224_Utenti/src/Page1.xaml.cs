/*
 * Builds the user-management page. It creates the data provider and the shared UtentiVVM, then
 * shows the list control inside zenreLorGrid1. That control is also the first entry on the view
 * model's control stack, which VediPageUtenti later peeks to swap controls in the same container.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;

using Utenti.VVModel;
using Utenti.Model;
using Utenti.DataAccess;

namespace Utenti
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        UtentiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            UtentiProvider up = new UtentiProvider();
            model = new UtentiVVM(up);
            //finestra visualizza
            UCUtentiVisualizza ucvisualizza = new UCUtentiVisualizza(model);
            //gestisco l'uscita dalla finestra visualizza
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucvisualizza);

            zenreLorGrid1.Children.Add(ucvisualizza);

            // An empty or "0" licence shows a message and closes the page.
            if (String.IsNullOrEmpty(InfoGlobali.LicenzaUso) || InfoGlobali.LicenzaUso == "0")
            {
                MessageBox.Show("Manca licenza d'uso!");
                InfoGlobali.ChiudiPagina("utenti");
            }

        }



    }
}
