/*
 * Code-behind for a WPF user control that edits the order, grouping, floor, description and
 * closures of the rooms (Risorse items) held in the RisorseVVM view model's ListaCamere. Each
 * handler works on the items selected in listView1 or on the whole list and asks the user through
 * a MessageBox or an InputBox dialog. It writes the new values onto the room objects and then
 * calls model.AggiornaCamere. The flag swSelezionaOrdinePlanning decides whether the ordering
 * handlers work on Ordine or on OrdinePlanning. After renumbering, ListaCamere is replaced with a
 * freshly sorted collection so the bound list shows the new order.
 */
using Controlli;
using LibreriaHotel;
using LibreriaHotel.Model;
using Risorse.Model;
using Risorse.ModelStrutture;
using Risorse.VVModel;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Libreria.InfoGlobali;

namespace Risorse
{
	/// <summary>
	/// Logica di interazione per UCRisorseAltriDati.xaml
	/// </summary>
	public partial class UCRisorseAltriDati : UserControl
	{
        /// <summary>
        /// View model shared with the XAML bindings; every handler dereferences it, so the handlers
        /// need the instance passed to the second constructor.
        /// </summary>
        RisorseVVM model = null;

        public UCRisorseAltriDati()
		{
			InitializeComponent();
		}

        public UCRisorseAltriDati(RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The same instance serves as the field and as DataContext, so code-behind edits and
            // bindings see the same room objects.
            this.DataContext = model;
        }

        /// <summary>
        /// Renumbers all rooms 1..n in an order built from two questions; in planning mode it can
        /// first offer to copy the base order instead.
        /// </summary>
        private void btnOrdine_Click(object sender, RoutedEventArgs e)
        {
            // Offered only when planning order is active, no room has an OrdinePlanning yet and at
            // least one has an Ordine; answering No skips the copy and goes on to the normal
            // renumbering below.
            if(model.swSelezionaOrdinePlanning && model.ListaCamere.Count(o => o.OrdinePlanning != null) == 0 && model.ListaCamere.Count(o => o.Ordine != null) != 0)
            {
                MessageBoxResult rType = MessageBox.Show("Copio l'ordinamento base?", TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Warning, MessageBoxResult.Yes);
                if (rType == MessageBoxResult.Cancel)
                    return;
                if (rType == MessageBoxResult.Yes)
                {
                    // Each room's OrdinePlanning takes its Ordine as is, so a room with a null
                    // Ordine also gets a null planning order.
                    foreach (Risorse.Model.Risorse o in model.ListaCamere)
                        o.OrdinePlanning = o.Ordine;
                    model.AggiornaCamere();
                    if (!model.swSelezionaOrdinePlanning)
                        model.ListaCamere = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(o => o.Ordine).ThenBy(x => x.Codice));
                    else
                        model.ListaCamere = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(o => o.OrdinePlanning).ThenBy(x => x.Codice));
                    // Returning here keeps the copied order instead of overwriting it with the
                    // renumbering.
                    return;
                }
            }

            ObservableCollection<Risorse.Model.Risorse> ListOrdinate = null;

            // Cancel on either question stops without changes; the answers are combined only after
            // both have been asked.
            MessageBoxResult result = MessageBox.Show("Ordine inverso?", TitoloMessaggio, MessageBoxButton.YesNoCancel,  MessageBoxImage.Warning, MessageBoxResult.No);
            if (result == MessageBoxResult.Cancel)
                return;            
            MessageBoxResult result1 = MessageBox.Show("Ordine per raggruppamento?", TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Warning, MessageBoxResult.No);
            if (result1 == MessageBoxResult.Cancel)
                return;
            
            // Four orders result: Codice ascending, Codice descending, Raggruppamento then Codice,
            // or Raggruppamento then Codice descending. In the grouped reverse case the groups
            // stay ascending and only the codes inside each group are reversed. Example: codes A,
            // B, C in groups 2, 1, 1 with both answers Yes give C, B, A.
            if (result == MessageBoxResult.No)
            {
                if (result1 == MessageBoxResult.No)
                    ListOrdinate = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(x => x.Codice));
                else
                    ListOrdinate = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(x => x.Raggruppamento).ThenBy(x => x.Codice));
            }
            else
            {
                if (result1 == MessageBoxResult.No)
                    ListOrdinate = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderByDescending(x => x.Codice));
                else
                    ListOrdinate = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(x => x.Raggruppamento).ThenByDescending(x => x.Codice));
            }
            // Positions start at 1 and follow the chosen order; each is cast to short and written
            // to Ordine or OrdinePlanning by mode, leaving the other order untouched.
            int ord = 0;
            foreach(Risorse.Model.Risorse rm in ListOrdinate)
            {
                ord++;
                if (!model.swSelezionaOrdinePlanning)
                    rm.Ordine = (short)ord;
                else
                    rm.OrdinePlanning = (short)ord;
            }
            // Changes are saved before the list is replaced; the new collection is sorted by the
            // field just written, then by Codice.
            model.AggiornaCamere();
            if(!model.swSelezionaOrdinePlanning)
                model.ListaCamere = new ObservableCollection<Risorse.Model.Risorse>(ListOrdinate.OrderBy(o => o.Ordine).ThenBy(x => x.Codice));
            else
                model.ListaCamere = new ObservableCollection<Risorse.Model.Risorse>(ListOrdinate.OrderBy(o => o.OrdinePlanning).ThenBy(x => x.Codice));
            return;
        }

        /// <summary>
        /// Writes the integer typed in the dialog, cast to byte, as Raggruppamento on every
        /// selected room, then saves. Nothing happens when no room is selected or the dialog is not
        /// confirmed with a value.
        /// </summary>
        private void btnRaggruppamento_Click(object sender, RoutedEventArgs e)
        {
            if (this.listView1.SelectedItems.Count == 0) return;
            InputBox inBox = new InputBox("Imposta il raggruppamento", TipoTexbox.Stringa, 2);
            inBox.ShowDialog();
            if (inBox.DialogResult == true && inBox.Valore != null)
            {
                foreach (object o in this.listView1.SelectedItems)
                {
                    var o1 = o as Risorse.Model.Risorse;
                    o1.Raggruppamento = (byte)inBox.ValoreIntero;
                }
                model.AggiornaCamere();
            }
        }
        /// <summary>
        /// Same flow as the grouping button, but writes Piano; the entered integer goes through a
        /// byte cast before being stored as int.
        /// </summary>
        private void btnPiano_Click(object sender, RoutedEventArgs e)
        {
            if (this.listView1.SelectedItems.Count == 0) return;
            InputBox inBox = new InputBox("Imposta il Piano", TipoTexbox.Stringa, 2);
            inBox.ShowDialog();
            if (inBox.DialogResult == true && inBox.Valore != null)
            {
                foreach (object o in this.listView1.SelectedItems)
                {
                    var o1 = o as Risorse.Model.Risorse;
                    o1.Piano = (int)(byte)inBox.ValoreIntero;
                }
                model.AggiornaCamere();
            }
        }

        /// <summary>
        /// Writes the same text, from a StringaLimitata dialog created with argument 50, as
        /// Descrizione on all selected rooms.
        /// </summary>
        private void btnDescrizione_Click(object sender, RoutedEventArgs e)
        {
            if (this.listView1.SelectedItems.Count == 0) return;
            InputBox inBox = new InputBox("Imposta la descrizione", TipoTexbox.StringaLimitata, 50);
            inBox.ShowDialog();
            if (inBox.DialogResult == true && inBox.Valore != null)
            {
                foreach(object o in this.listView1.SelectedItems)
                {
                    var o1 = o as Risorse.Model.Risorse;
                    o1.Descrizione = inBox.ValoreStringa;
                }
                model.AggiornaCamere();
            }
        }

        /// <summary>
        /// Moves the double-clicked room to a typed position and shifts the rooms in between by
        /// one, on Ordine or on OrdinePlanning by mode.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.listView1.SelectedItem == null) return;

            var o1 = this.listView1.SelectedItem as Risorse.Model.Risorse;
            InputBox inBox = new InputBox("Imposta la posizione", TipoTexbox.Stringa, 3);
            inBox.ShowDialog();
            if (inBox.DialogResult == true && inBox.Valore != null)
            {
                int ordine = inBox.ValoreIntero;
                if(!model.swSelezionaOrdinePlanning)
                {
                    // A position of 0, one above the room count, or one equal to the current
                    // position is refused with an error.
                    if ((ordine == 0) || (ordine > model.ListaCamere.Count()) || ordine == o1.Ordine)
                        System.Windows.MessageBox.Show("Posizione non valida", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    else
                    {
                        // Shifting happens only if another room already holds the target;
                        // otherwise the room simply takes the new number.
                        if(model.ListaCamere.FirstOrDefault(x=> x.Ordine == ordine) != null)
                        {
                            int valMin = 0;
                            int valMax = 0;
                            int offsetDec = 0;
                            int offeetVal = 0;
                            // To a higher number, e.g. 2 to 5: the loop visits 3, 4, 5 and those
                            // rooms go down by one to 2, 3, 4, freeing 5. To a lower number, e.g.
                            // 5 to 2: it visits 4, 3, 2 and those rooms go up by one to 5, 4, 3,
                            // freeing 2.
                            if (o1.Ordine< ordine)
                            {
                                valMin = o1.Ordine.Value +1;
                                valMax = ordine;
                                offsetDec = -1;
                                offeetVal = 1;
                            }
                            else
                            {
                                valMin = o1.Ordine.Value - 1;
                                valMax = ordine;
                                offsetDec = 1;
                                offeetVal = -1;
                            }
                            // The loop starts one step before valMin and steps before each lookup,
                            // so it ends right after handling valMax. Each shifted room moves away
                            // from the numbers still to be visited, so no room is shifted twice.
                            for (int loop = valMin-offeetVal; loop != valMax;)
                            {
                                loop = loop + offeetVal;
                                Risorse.Model.Risorse risorse = model.ListaCamere.FirstOrDefault(x => x.Ordine == loop);
                                if(risorse != null)
                                {
                                    risorse.Ordine = (short?)(risorse.Ordine + offsetDec);
                                }
                            }
                        }
                        
                        // This is assigned after the shift, so the lookups inside the loop never
                        // match the moved room at bridator new number.
                        o1.Ordine = (short)ordine;
                        model.AggiornaCamere();
                        // Rebuilds the bound list sorted by the new Ordine, with ties broken by
                        // Codice.
                        model.ListaCamere = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(o => o.Ordine).ThenBy(x => x.Codice));
                    }
                }
                else
                {
                    // Same validation and shifting as the base branch, applied to OrdinePlanning.
                    if ((ordine == 0) || (ordine > model.ListaCamere.Count()) || ordine == o1.OrdinePlanning)
                        System.Windows.MessageBox.Show("Posizione non valida", TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    else
                    {
                        if (model.ListaCamere.FirstOrDefault(x => x.OrdinePlanning == ordine) != null)
                        {
                            int valMin = 0;
                            int valMax = 0;
                            int offsetDec = 0;
                            int offeetVal = 0;
                            if (o1.OrdinePlanning < ordine)
                            {
                                valMin = o1.OrdinePlanning.Value + 1;
                                valMax = ordine;
                                offsetDec = -1;
                                offeetVal = 1;
                            }
                            else
                            {
                                valMin = o1.OrdinePlanning.Value - 1;
                                valMax = ordine;
                                offsetDec = 1;
                                offeetVal = -1;
                            }
                            for (int loop = valMin - offeetVal; loop != valMax;)
                            {
                                loop = loop + offeetVal;
                                Risorse.Model.Risorse risorse = model.ListaCamere.FirstOrDefault(x => x.OrdinePlanning == loop);
                                if (risorse != null)
                                {
                                    risorse.OrdinePlanning = (short?)(risorse.OrdinePlanning + offsetDec);
                                }
                            }
                        }
                        
                        o1.OrdinePlanning = (short)ordine;
                        model.AggiornaCamere();
                        // Ties in planning order are broken by Ordine and then by Codice.
                        model.ListaCamere = new ObservableCollection<Risorse.Model.Risorse>(model.ListaCamere.OrderBy(o => o.OrdinePlanning).ThenBy(z=> z.Ordine).ThenBy(x => x.Codice));
                    }
                }
            }
        }

        /// <summary>
        /// Opens the closure dialog once with a default reason, then applies its dates to each
        /// selected room.
        /// </summary>
        private void btnChiusura_Click(object sender, RoutedEventArgs e)
        {

            if (this.listView1.SelectedItems.Count == 0) return;
            DataContextChiusura data = new DataContextChiusura();
            data.MotivoChiusura = "Chiusura Camera";
            WPFChiusuraCamera wpf = new WPFChiusuraCamera(data);
            wpf.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            if (wpf.ShowDialog() == true)
            {
                foreach (object o in this.listView1.SelectedItems)
                {
                    var o1 = o as Risorse.Model.Risorse;
                    // The same DataContextChiusura instance is reused for every room, so bridator room
                    // and structure fields are overwritten before each check and closure.
                    data.IdStruttura = o1.IdStrutturaRicettiva;
                    data.IdRisorsa = o1.Id;
                    // Each room is checked separately with ControlloRisorsa over the chosen
                    // period; a room that fails the check gets a message, and the loop goes on to
                    // the next room.
                    if(VarieHotel.ControlloRisorsa(0, data.IdRisorsa, data.DallaDataChiusura, data.AllaDataChiusura))
                        VarieHotel.ChiusuraCamera(data);
                    else
                        MessageBox.Show("Impossibile effettuare l'operazione sulla camera " + o1.Codice + ". Presenza di prenotazioni per la risorsa che incidono sul periodo di chiusura");
                }
            }
        }
    }
}
