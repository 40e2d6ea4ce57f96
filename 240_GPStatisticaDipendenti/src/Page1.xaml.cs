/*
 * Host page that builds the provider, the view-model and the user control. It makes sure a current
 * company exists before placing the control in the page grid, and closes the page if none can be
 * found. The user control only sets the view-model as its data context.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GPStatisticaDipendenti.DataAccess;
using GPStatisticaDipendenti.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System.Security.Cryptography;
using System.Windows;
using System.Windows.Controls;

namespace GPStatisticaDipendenti
{
  /// <summary>
  /// Logica di interazione per Page.xaml
  /// </summary>
  public partial class Page1 : Page
  {
    GPStatisticaDipendentiVVM model = null;
    public Page1()
    {
      InitializeComponent();

      GPStatisticaDipendentiProvider p = new GPStatisticaDipendentiProvider();
      model = new GPStatisticaDipendentiVVM(p);
      UCGPStatisticaDipendenti uc = new UCGPStatisticaDipendenti(model);

      // A null or zero global id opens the company search, which sets only the global id and name.
      // Otherwise CaricaAzienda looks up the id and sets AziendaCorrente.
      if (InfoGlobali.IdAziendaCorrente == null || (int)InfoGlobali.IdAziendaCorrente == 0)
        model.RicercaAziende();
      else
        model.CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);

      // No company was resolved, so the page closes before the control is added.
      if (model.AziendaCorrente == null)
      {
        InfoGlobali.ChiudiPagina("GPStatisticaDipendenti");
        return;
      }

      this.zenrelorGrid1.Children.Add(uc);
    }
  }
}

namespace GPStatisticaDipendenti
{
  /// <summary>
  /// Logica di interazione per UCGPStatisticaDipendenti.xaml
  /// </summary>
  public partial class UCGPStatisticaDipendenti : UserControl
  {
    GPStatisticaDipendentiVVM model = null;
    public UCGPStatisticaDipendenti()
    {
      InitializeComponent();
    }
    public UCGPStatisticaDipendenti(GPStatisticaDipendentiVVM model)
    {
      InitializeComponent();
      this.model = model;
      // Bindings in the control's XAML resolve against this view-model.
      DataContext = this.model;
    }
  }
}
