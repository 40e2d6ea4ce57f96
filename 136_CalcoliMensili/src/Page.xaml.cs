using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace CalcoliMensili
{
    public partial class Page1 : System.Windows.Controls.Page
    {
        VVModel.CalcoliMensiliVVM model = null;

        public Page1()
        {
            InitializeComponent();

            //Carico i dati della pagina

            DataAccess.CalcoliMensiliProvider dati = new DataAccess.CalcoliMensiliProvider();
            model = new VVModel.CalcoliMensiliVVM(dati);
            
            // A null or zero current company id opens the company search instead of loading a
            // company directly.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)

                model.RicercaAziende();
            else
                model.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            // The page closes itself when no company was chosen or found, before any user control
            // is built.
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("CalcoliMensili");
                return;
            }

            //  *******************************************************************
            //  istanzio la pagina che contiene lo userControl di questa finestra 
            //  e la aggiungo alla lista (la pagina padre di Stampa)
            UCCalcoliMensili uc = new UCCalcoliMensili(model);
            // The stack starts with this control as bridator base; pages pushed later are popped from
            // it on exit.
            model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);

        }
    }
}
