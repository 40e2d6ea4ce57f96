/*
 * Hosts the data-viewing page plus a debounce helper that runs an action on the UI dispatcher once
 * a timer expires. The page builds the provider and view model, loads or searches the current
 * company, and shows the main user control only if a company ends up loaded; otherwise it asks for
 * the page to be closed.
 */
using System;
using System.Collections.Generic;
using Controlli;
using System.Windows;
using GPCalcoloDati;
using GPVisualizzaDati.VVModel;
using GPVisualizzaDati.DataAccess;
using Libreria;
using System.Windows.Controls;
using GPVisualizzaDati.Model;
using static GPVisualizzaDati.VVModel.GPVisualizzaDatiVVM;

namespace GPVisualizzaDati
{
    // Timer action class.  This class contains the code that will be called 
    // when the timer has expired.  Defer() is used to restart the timer.
    public class GPVisualizzaDatiListViewDeferredAction : IDisposable
    {
        private System.Threading.Timer timer;
        public static GPVisualizzaDatiListViewDeferredAction Create(Action action)
        {
            if (action == null) throw new ArgumentNullException("action");
            return new GPVisualizzaDatiListViewDeferredAction(action);
        }

        private GPVisualizzaDatiListViewDeferredAction(Action action)
        {
            // Created without a due time, the timer stays idle until Defer is first called.
            timer = new System.Threading.Timer(e =>
            {
                System.Windows.Application.Current.Dispatcher.Invoke(action);
            });
        }

        public void Defer(TimeSpan delay)
        {
            // A period of -1 makes the timer one-shot, and each call restarts the countdown: two
            // calls 100 ms apart with a 300 ms delay fire the action once, 300 ms after the second
            // call.
            timer.Change(delay, TimeSpan.FromMilliseconds(-1));
        }

        public void Dispose()
        {
            if (timer != null)
            {
                timer.Dispose();
                timer = null;
            }
        }
    }

    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        GPVisualizzaDatiVVM model = null;
        public Page1()
        {
            this.InitializeComponent();

            GPVisualizzaDatiProvider cont = new GPVisualizzaDatiProvider();
            this.model = new GPVisualizzaDatiVVM(cont);

            UCGPVisualizzaDati user = new UCGPVisualizzaDati(model);
            // Null or 0 means no company is selected, so the user is sent to the company search.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0) //forza la ricerca
                model.RicercaAziende();
            else
                model.CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);

            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("UCGPVisualizzaDati");
            }
            else
            {
                model.ListaUC = new Stack<UserControl>(20);
                model.ListaUC.Push(user);
                this.zenrelorGrid1.Children.Add(user);
            }
        }
    }
}
