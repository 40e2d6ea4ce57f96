using Controlli;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
#pragma warning disable 1591
using System.Windows.Media.Animation;

using RitenuteAltriEnti.Model;
using RitenuteAltriEnti.VVModel;
using RitenuteAltriEnti.DataAccess;
using Libreria;
namespace RitenuteAltriEnti
{
	/// <summary>
	/// Interaction logic for Page.xaml
	/// </summary>
	public partial class Page1 : System.Windows.Controls.Page
	{
        /// <summary>
        /// One view model is shared by this page and both user controls, so edits made on one
        /// screen show on the other.
        /// </summary>
        RitenuteAltriEntiVVM model = null;

        public Page1()
		{
			this.InitializeComponent();
            // Insert code required on object creation below this point.
            RitenuteAltriEntiProvider provider = new RitenuteAltriEntiProvider();
            model = new RitenuteAltriEntiVVM(provider);
            // The list control gets the same view model as bridator DataContext, so bridator bindings read
            // the state set up here.
            UCRitenuteEnti ritenute = new UCRitenuteEnti(model);
            zenrelorGrid1.Children.Add(ritenute);
            // The stack holds the screens shown in this page; the list screen is pushed first so
            // it sits at the bottom when the contributions screen is pushed over it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ritenute);
        }


	}
}
