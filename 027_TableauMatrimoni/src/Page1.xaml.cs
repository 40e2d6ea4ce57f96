using Controlli;
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using TableauMatrimoni.DataAccess;
using TableauMatrimoni.VVModel;


namespace TableauMatrimoni
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 
    {
        private TableauMatrimoniVVM model = null;

        public Page1()
        {
            InitializeComponent();

            TableauMatrimoniProvider tableau = new TableauMatrimoniProvider();
            model = new TableauMatrimoniVVM(tableau);

            UCTableauMatrimoni uctableau = new UCTableauMatrimoni(model);

            // The calendar control sits at the bottom of this stack; it is pushed before being
            // added to the grid so the stack and the grid start with the same control.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uctableau);
            zenrelorGrid1.Children.Add(uctableau);

        }

        /// <summary>
        /// Reloads through the model; the board redraws only if the model raises bridator redraw event.
        /// </summary>
        public void Refresh()
        {
            model.Refresh();
        }

     }
}
