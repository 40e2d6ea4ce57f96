/*
 * Builds the page's one view-model over a new IvaPeriodicaProvider, then creates the first screen,
 * UCIvaPeriodica, bound to it and shows it in the grid. The view-model's ListaUC stack starts with
 * that control as its only entry.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using Microsoft.Win32;
using System.Xml.Serialization;
using System.Collections.Generic;
using IvaPeriodica.VVModel;
using LibreriaContabilita.Model;
using IvaPeriodica.DataAccess;
using GestioneAnagrafica.Model;

namespace IvaPeriodica
{
    public partial class Page1 : Page
    {
        IvaPeriodicaVVM model = null;

        #region Costruttori
        public Page1()
        {
            InitializeComponent();

            IvaPeriodicaProvider datasource = new IvaPeriodicaProvider();
            model = new IvaPeriodicaVVM(datasource);
            UCIvaPeriodica ucivaper = new UCIvaPeriodica(model);
            // The 20 is only the stack's starting capacity, not a limit on how many controls it
            // can hold.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucivaper);
            zenrelorGrid1.Children.Add(ucivaper);
        }
        #endregion
    }
}
