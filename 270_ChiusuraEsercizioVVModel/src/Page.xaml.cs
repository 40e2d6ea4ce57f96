using System.Collections.Generic;
using System.Windows.Controls;
using ChiusuraEsercizio.DataAccess;

namespace ChiusuraEsercizio.VVModel
{
    /// <summary>
    /// Logica di interazione per Page.xaml: the entry page Main opens, hosting UCChiusuraEsercizio.
    /// </summary>
    public partial class Page1 : Page
    {
        private ChiusuraEsercizioVVM model = null;
        public Page1()
        {
            InitializeComponent();
            model = new ChiusuraEsercizioVVM(new ChiusuraEsercizioProvider());
            model.UCCE = new UCChiusuraEsercizio(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(model.UCCE);
            this.zenrelorGrid1.Children.Add(model.UCCE);
        }
    }
}
