/*
 * Builds the page's content by creating a data provider, wrapping it in a LibroScaricoVVM
 * view-model, and adding a UCLibroScarico bound to that model into the page's grid.
 */
using LibroScarico.DataAccess;
using LibroScarico.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace LibroScarico
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private LibroScaricoVVM model = null;
        public Page1()
        {
            InitializeComponent();

            // The provider is created here and handed only to the view-model, which the hosted
            // control then uses.
            LibroScaricoProvider provider = new LibroScaricoProvider();
            model = new LibroScaricoVVM(provider);
            UCLibroScarico uc = new UCLibroScarico(model);
            zenrelorGrid1.Children.Add(uc);

            
        }

        

        
    }
}
