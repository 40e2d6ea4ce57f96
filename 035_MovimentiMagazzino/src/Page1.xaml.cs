/*
 * Builds the page's content once at construction: a data provider feeds a new view model, and the
 * main movements control is created on that view model. The control becomes the first entry of the
 * view model's control stack and is shown in the page grid.
 */
using System.Windows;
using System.Windows.Controls;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.VVModel;

using MovimentiMagazzino.Model;
using Libreria;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
   

    public partial class Page1 : Page
    {
        private MovimentiMagazzinoVVM model = null;

        public MovimentiMagazzinoVVM Model
    {
        get { return model; }
    }



        public Page1()
        {
            InitializeComponent();

            MovimentiMagazzinoProvider provider = new MovimentiMagazzinoProvider();
            model = new MovimentiMagazzinoVVM(provider);

            UCMovimentiMagazzino ucMovMag = new UCMovimentiMagazzino(model);
            // The stack is created here with room for 20 controls, and the main control goes in
            // first so it sits at the bottom.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20); 
            model.ListaUC.Push(ucMovMag);
            zenrelorGrid1.Children.Add(ucMovMag);

        }
    }
}
