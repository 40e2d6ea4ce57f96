/*
 * Builds the page's content: a data provider feeds a new view model, and a working-area user
 * control is created over that model, pushed as the first entry of the model's user-control stack,
 * and added to the grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using StatisticheNazionalita.DataAccess;
using StatisticheNazionalita.VVModel;

namespace StatisticheNazionalita
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private StatisticheNazionalitaVVM model = null;

        public Page1()
        {
            InitializeComponent();

            StatisticheNazionalitaProvider strProv = new StatisticheNazionalitaProvider();
            model = new StatisticheNazionalitaVVM(strProv);

            UCStatisticheNazionalita workingArea = new UCStatisticheNazionalita(model);

            // The stack must exist before the working area is pushed onto it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(workingArea);

            zenrelorGrid1.Children.Add(workingArea);

        }

    }
}
