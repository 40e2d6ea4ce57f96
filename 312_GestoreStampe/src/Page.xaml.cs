/*
 * Builds the page's view model over a new data provider, creates the main user control bound to
 * it, records that control as the first entry of the model's control stack, and shows it in the
 * grid.
 */
using Controlli;
using GestoreStampe.DataAccess;
using GestoreStampe.VVModel;
using Microsoft.Win32;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace GestoreStampe
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private GestoreStampeVVM model = null;

        public Page1()
        {
            InitializeComponent();

            GestoreStampeProvider gestoreStampeProvider = new GestoreStampeProvider();
            model = new GestoreStampeVVM(gestoreStampeProvider);
            
            UCGestoreStampe ucGestoreStampe = new UCGestoreStampe(model);
            
            // The capacity of 20 is only an initial size, and the stack grows past it; it must
            // exist before the push below.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucGestoreStampe);
            
            zenreLorGrid1.Children.Add(ucGestoreStampe);
        }
    }
}
