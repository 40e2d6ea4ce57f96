/*
 * Builds the screen's objects in order: a data provider, then a view model that loads its data
 * while being constructed, then the user control bound to it. The control is pushed onto the
 * model's control stack and shown in the page grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

using ContabilizzazioneDistinte.DataAccess;
using ContabilizzazioneDistinte.VVModel;
using Libreria;

namespace ContabilizzazioneDistinte
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private ContabilizzazioneDistinteVVM model = null;

        public Page1()
        {
            InitializeComponent();
            ContabilizzazioneDistinteProvider _dataAccess = new();
            model = new(_dataAccess);

            UCContabilizzazioneDistinte uc = new(model);
            //----------------------------
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }
    }
}
