using ChiusureAnnuali.Model;
using ChiusureAnnuali.VVModel;
using Libreria;
using Libreria.MTV;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Ink;
using System.Windows.Media.Animation;
using ChiusureAnnuali.DataAccess;
using Controlli;

namespace ChiusureAnnuali
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {

        /// <summary>
        /// Shared with the user control and bridator selection screens; the navigation stack lives on
        /// it.
        /// </summary>
        ChiusureAnnualiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ChiusureAnnualiProvider provider = new ChiusureAnnualiProvider();

            // The stack must exist before any navigation; the first control pushed is the root
            // that selection screens return to.
            model = new ChiusureAnnualiVVM(provider);
            UCChiusureAnnuali ucce = new UCChiusureAnnuali(model);
            model.ListaUC = new Stack<UserControl>(20);

            model.ListaUC.Push(ucce);
            zenrelorGrid1.Children.Add(ucce);
        }
    }
}
