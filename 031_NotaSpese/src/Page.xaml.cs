/*
 * Builds the application's page. It creates the data provider and one NotaSpeseVVM, then shows
 * UCNotaSpeseVisualizza in zenreLorGrid1. That first view is pushed onto the ListaUC stack, which
 * the turni and festivita views hand to InfoPage.EsciPage when closing.
 */
using Controlli;
using Libreria;
using NotaSpese;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace NotaSpese
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        #region Variabili Private
        private NotaSpese.VVModel.NotaSpeseVVM model = null;
        #endregion

        #region Metodi

        public Page1()
        {
            InitializeComponent();

            NotaSpese.DataAccess.NotaSpeseProvider ctModel = new NotaSpese.DataAccess.NotaSpeseProvider();

            model = new NotaSpese.VVModel.NotaSpeseVVM(ctModel);

            NotaSpese.UCNotaSpeseVisualizza ucVisualizza = new NotaSpese.UCNotaSpeseVisualizza(model);

            // The stack is created before any view is pushed. The argument 20 is only its starting
            // capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucVisualizza);

            zenreLorGrid1.Children.Add(ucVisualizza);


        }

        #endregion

    }
}
