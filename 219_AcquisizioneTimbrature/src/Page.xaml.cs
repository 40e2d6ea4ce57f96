/*
 * Builds the page: it creates the provider, the shared AcquisizioneTimbratureVVM and the
 * UCAcquisizioneTimbrature bound to it. It then resolves the current company and either closes the
 * page or shows the control.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using AcquisizioneTimbrature.DataAccess;
using AcquisizioneTimbrature.VVModel;

namespace AcquisizioneTimbrature
{
  /// <summary>
  /// Logica di interazione per Page.xaml
  /// </summary>
  public partial class Page1 : System.Windows.Controls.Page
  {
    AcquisizioneTimbratureVVM model = null;
    public Page1()
    {
      InitializeComponent();

      AcquisizioneTimbratureProvider provider = new AcquisizioneTimbratureProvider();

      model = new AcquisizioneTimbratureVVM(provider);

      UCAcquisizioneTimbrature page = new UCAcquisizioneTimbrature(model);

      // With no current company id (null or 0), RicercaAziende is called. Otherwise the id is
      // loaded, and it must fit in a short.
      if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
        model.RicercaAziende();
      else
        model.CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);

      // If neither call left AziendaCorrente set, the page is closed by name and no control is
      // added.
      if(model.AziendaCorrente == null)
      {
        InfoGlobali.ChiudiPagina("AcquisizioneTimbrature");
      }
      else
      {
        // A new stack with initial capacity 20 is stored on the model, with the root control at
        // its bottom.
        model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
        model.ListaUC.Push(page);

        zenrelorGrid1.Children.Add(page);
      }

    }

  }
}
