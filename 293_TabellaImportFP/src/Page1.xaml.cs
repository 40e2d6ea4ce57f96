/*
 * Builds the import-table screen: it creates the provider and the view model, wraps the model in
 * the list control, and seeds the view model's navigation stack with that control before placing
 * it in the page grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using TabellaImportFP.VVModel;
using TabellaImportFP.DataAccess;

namespace TabellaImportFP
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TabellaImportFPVVM model = null;

        public Page1()
        {
            InitializeComponent();

            TabellaImportFPProvider db = new TabellaImportFPProvider();

            model = new TabellaImportFPVVM(db);

            UCTabellaImportFP uc = new UCTabellaImportFP(model);

            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);

        }


    }
}
