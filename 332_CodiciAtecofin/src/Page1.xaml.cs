/*
 * Builds the page by creating the provider, then a view model that loads all records from it at
 * construction, then the user control bound to that view model, and places the control in
 * zenrelorGrid1.
 */
using CodiciAtecofin.DataAccess;
using CodiciAtecofin.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace CodiciAtecofin
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private CodiciAtecofinVVM model = null;

        public Page1()
        {
            InitializeComponent();
            CodiciAtecofinProvider provider = new CodiciAtecofinProvider();
            model = new CodiciAtecofinVVM(provider);
            UCCodiciAtecofin uccodiciatecofin = new UCCodiciAtecofin(model);
            zenrelorGrid1.Children.Add(uccodiciatecofin);
        }
    }
}
