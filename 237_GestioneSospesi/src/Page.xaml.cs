/*
 * Builds the start-up screen: a data provider feeds a new GestioneSospesiVVM, and that model's
 * first view, a UCGestioneSospesi control, is placed in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using System.Windows.Controls.Primitives;
using GestioneSospesi.DataAccess;
using GestioneSospesi.VVModel;
using LibreriaContabilita;
using Controlli;
using Main;


namespace GestioneSospesi
{
	/// <summary>
	/// Interaction logic for Page1.xaml
	/// </summary>
	public partial class Page1 : Page
	{
        private GestioneSospesiVVM model = null;
        public Page1()
        {
            this.InitializeComponent();
            GestioneSospesiProvider provider = new GestioneSospesiProvider();
            model = new GestioneSospesiVVM(provider);
            UCGestioneSospesi uc = new UCGestioneSospesi(model);
            // The stack must exist on the model before the push below, and 20 is only its initial
            // capacity, so deeper nesting of views still grows it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
