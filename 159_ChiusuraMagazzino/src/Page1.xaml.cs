/*
 * Builds the page's single view model over a new provider, creates the closing user control on it,
 * records that control as the first entry of the model's ListaUC stack and shows it in
 * zenrelorGrid1.
 */
using ChiusuraMagazzino.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using ChiusuraMagazzino.DataAccess;
using Controlli;


namespace ChiusuraMagazzino
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private ChiusuraMagazzinoVVM model = null;

        public Page1()
        {
            InitializeComponent();
            ChiusuraMagazzinoProvider provider = new ChiusuraMagazzinoProvider();
            model = new ChiusuraMagazzinoVVM(provider);
            var v1 = new UCChiusuraMagazzino(model);
            
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(v1);
            zenrelorGrid1.Children.Add(v1);
        }
    }
}
