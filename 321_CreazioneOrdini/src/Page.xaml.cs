/*
 * Builds the order-creation screen. The constructor creates the data provider, wraps it in the
 * view-model, and hosts a UCCreazioneOrdini bound to that same model inside zenrelorGrid1.
 */
using CreazioneOrdini.DataAccess;
using CreazioneOrdini.Model;
using CreazioneOrdini.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace CreazioneOrdini
{
    // ============================================================
    /// <summary>
    /// PAGE1
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        // =============================================== 
		private CreazioneOrdini.VVModel.CreazioneOrdiniVVM model = null;

        // ===============================================
		public Page1()
		{
			InitializeComponent();
            CreazioneOrdini.DataAccess.CreazioneOrdiniProvider vDataRep = new CreazioneOrdini.DataAccess.CreazioneOrdiniProvider();
            model = new CreazioneOrdini.VVModel.CreazioneOrdiniVVM(vDataRep);

            // The page and the control share one model instance, so state set through the control
            // is visible to the page's model.
            UserControl uc = new UCCreazioneOrdini(model);

            // The model owns a stack of user controls with an initial capacity of 20, which can
            // grow past that. The first control is pushed so it sits at the bottom of the stack.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
		}
    }
}
