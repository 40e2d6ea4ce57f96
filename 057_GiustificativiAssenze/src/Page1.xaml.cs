/*
 * Builds the absence-justification view-model over a new data provider, creates the list control
 * bound to it, records that control as the first entry of the model's control stack and places it
 * in the page grid.
 */
using Controlli;
using GiustificativiAssenze.DataAccess;
using GiustificativiAssenze.VVModel;
using Libreria;
using GiustificativiAssenze.Model;
using System.Collections.Generic;
using System.Windows;

namespace GiustificativiAssenze
{
    public partial class Page1
    {
        private GiustificativiAssenzeVVM model = null;
        public Page1()
        {
            InitializeComponent();


            var dp = new GiustificativiAssenzeProvider();


            model = new GiustificativiAssenzeVVM(dp);

            var ucgg = new UCGiustificativiAssenze(model);
            // The stack starts holding only the list control; 20 is an initial capacity, not a
            // limit on how many controls can be pushed.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(ucgg);
            zenrelorGrid1.Children.Add(ucgg);
        }
    }
}
