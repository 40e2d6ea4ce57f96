/*
 * Builds the page's chain: a data provider feeds a new view model, which backs the user control
 * shown in the grid.
 */
using Situazioneordini.DataAccess;
using Situazioneordini.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Situazioneordini
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private SituazioneordiniVVM model = null;
        public Page1()
        {
            InitializeComponent();
            SituazioneordiniProvider v = new SituazioneordiniProvider();
            model = new SituazioneordiniVVM(v);
            UCSituazioneordini uc = new UCSituazioneordini(model);

            // The stack starts with room for 20 controls, and this first view sits at its bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);

        }
    }
}
