using System;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Memorandum.Model;
using Memorandum.VVModel;
using System.Collections.ObjectModel;
using Memorandum.View;

namespace Memorandum
{
/// <summary>
/// Logica di interazione per UCMemorandum.xaml
/// </summary>
public partial class UCMemorandum : UserControl
{
    private MemorandumVVM model=null;
    private ContextMenu popupMenu;
    public UCMemorandum(MemorandumVVM model)
    {
    	InitializeComponent();
        this.model = model; //salvo il riferimento del model
      DataContext = model; //memorizzo il model nel DataContext
      popupMenu=model.popupMenu;
      lvEventi.ContextMenu = popupMenu; //associo il popup alla ListView
      //a questo punto potrei associare gli eventi al click cancellazione adesso, ma allora
      //meglio farlo nel costruttore della Viewmodel una sola volta
       popupMenu.Opened += new RoutedEventHandler(popupMenu_Opened);
      popupMenu.Closed += new RoutedEventHandler(popupMenu_Closed);
      // The payroll button shows only when module 4 is enabled.
      if (Varie.controlloattivazionemodulo(4) ==false )
        btnPaghe.Visibility = Visibility.Collapsed;

    }

    public UCMemorandum()
    {
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
          InfoGlobali.ChiudiPagina("Memorandum");
          
        }

  private void UserControl_Loaded(object sender, RoutedEventArgs e)
  {
    // Without any technicians the page closes as soon as it loads.
    if (model.ListaTecnici.Count()==0)
      InfoGlobali.ChiudiPagina("Memorandum");
  }

 

  private void btnNuovo_Click(object sender, RoutedEventArgs e)
  {
    model.Aggiungi();
    cmbTipo.Focus();
  }

     private void btnCarica_Click(object sender, RoutedEventArgs e)
    {
          model.CaricaDati();
    }
 private void popupMenu_Closed(object sender, RoutedEventArgs e)
 {
  // The menu is emptied on close and rebuilt by CreaPopup on the next open, so items from an
  // earlier selection are never shown.
  popupMenu.Items.Clear();//svuoto l'elenco del menu
  model.ListaEventiSelezionati = null; //svuoto l'elenco degli eventi selezionati
 }

 private void popupMenu_Opened(object sender,RoutedEventArgs e)
 {
  // The selected items are copied into the view model before the menu is built, so bridator commands
  // act on the rows selected when it opened.
  if (lvEventi.SelectedItems != null)
  {
         ObservableCollection<Memorandum.Model.Memorandum> ListaEventi = new ObservableCollection<Memorandum.Model.Memorandum>();
        foreach (object x in lvEventi.SelectedItems)
        {
          // An item that is not a Memorandum is added as null.
          Memorandum.Model.Memorandum m = x as Memorandum.Model.Memorandum; //cast
          ListaEventi.Add(m);
        }
        //adesso trasferisco la lista degli eventi selezionati nella proprieta della VM
        model.ListaEventiSelezionati = ListaEventi;
      popupMenu=model.CreaPopup(); //richiedo il content menu del model
      lvEventi.ContextMenu = popupMenu; //associo il popup alla ListView
  }
 }

 private void btnAgenda_Click(object sender, RoutedEventArgs e)
  {
    model.VediAgenda();
  }

  private void btnAccount_Click(object sender, RoutedEventArgs e)
  {
    model.VediAccount();
  }

  private void btnPaghe_Click(object sender, RoutedEventArgs e)
  {
    model.VediScadenzePaghe();
  }

   private void lvEventi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
  {
    // The body is shown only when exactly one event is selected; none or several do nothing.
    if (lvEventi.SelectedItems == null || lvEventi.SelectedItems.Count != 1)
      return;
    Memorandum.Model.Memorandum evento = (Memorandum.Model.Memorandum)lvEventi.SelectedItems[0];
    MessageBox.Show(evento.Corpo, evento.Oggetto);
  }



}
}
