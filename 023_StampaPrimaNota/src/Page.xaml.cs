/*
 * Builds the page's object graph: a data provider feeds a new view model, which is handed to the
 * main print control; that control becomes the bottom of the model's control stack and is shown in
 * the grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using StampaPrimaNota.DataAccess;
using StampaPrimaNota.VVModel;
using System.Windows;

namespace StampaPrimaNota
    {
    /// <summary>
    /// Page.xaml 
    /// </summary>
    public partial class Page1 : Page
        {
        StampaPrimaNotaVVM model = null;
        public Page1()
            {
            InitializeComponent();
            StampaPrimaNotaProvider PNprovider = new StampaPrimaNotaProvider();
            model = new StampaPrimaNotaVVM(PNprovider);
            UCStampaPrimaNota uc = new UCStampaPrimaNota(model);
            // The 20 is only the stack's initial capacity, not a limit on how many controls it can
            // hold.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
            }
        }
    }
