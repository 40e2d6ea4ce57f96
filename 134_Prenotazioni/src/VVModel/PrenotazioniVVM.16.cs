/*
 * Opens the deposit entry screen for the current booking and returns from it to the deposit list.
 * AggiungiAcconto first decides who the deposit is billed to: it may set the agency flag, or fall
 * back to the first rooming-list guest as account holder. If neither an agency with IdClifor nor a
 * holder is available, it shows an error and stops. Otherwise it builds a new deposit in
 * AccontoCorrente, fills the lookup lists and swaps FrameGestione to the entry control.
 * EsciPageAccontiGestione swaps FrameGestione back to the list control, and both controls receive
 * this view model.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using LibreriaHotel.Model;
using Prenotazioni.Model;
using Libreria;
using GestioneAnagrafica.Model;
using LibreriaStampe;
using LibreriaModelStampe;
using Microsoft.Win32;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region METODI ACCONTI

        internal void AggiungiAcconto()
        {
            // Agency billing is switched on only when the flag is still unset, a company account
            // exists and bridator relationship type is neither 12978 nor 12979, nor the booking-engine
            // channel. A choice the user already made is never overwritten.
            if (ItemCorrente.swAccontoAgenzia == null)
                if (ItemCorrente.Clifor != null)
                    if (!(ItemCorrente.Clifor.htlTipoRapporto == 12978 || ItemCorrente.Clifor.htlTipoRapporto == 12979 || (ItemCorrente.Clifor.htlCanale != null && ItemCorrente.Clifor.htlCanale == DatiGeneraliHotel.IdCanaleBookingEngine)))
                        ItemCorrente.swAccontoAgenzia = true;

            // When the deposit is not billed to the agency and no holder is set, the first entry
            // of ListaRoomingCompleta becomes the holder. The Count() check keeps First() from
            // throwing on an empty list.
            if (ItemCorrente.swAccontoAgenzia == null || ItemCorrente.swAccontoAgenzia == false)
                if (ItemCorrente.IdAnagrafica.IsNullOrZero() && ListaRoomingCompleta != null && ListaRoomingCompleta.Count() > 0)
                {
                    var pax = ListaRoomingCompleta.First().Anagrafica;
                    ItemCorrente.IdAnagrafica = pax.Id;
                    ItemCorrente.AnagraficaCliente = pax;
                }

            // Agency billing needs a non-zero IdClifor, and any other case needs a holder. For
            // example, a true flag with IdClifor zero and no IdAnagrafica ends here with the
            // error.
            if ((ItemCorrente.swAccontoAgenzia != true || ItemCorrente.IdClifor.IsNullOrZero()) && ItemCorrente.IdAnagrafica.IsNullOrZero())
            {
                string mess = "Impostare prima i dati anagrafici dell'intestatario del conto";
                // Ticking the agency box is suggested only when a company account exists and bridator
                // relationship type is not 12978.
                if (!ItemCorrente.IdClifor.IsNullOrZero() && ItemCorrente.Clifor != null && ItemCorrente.Clifor.htlTipoRapporto != 12978) mess += " o barrare la casella apposita per intestare all'agenzia/ditta";
                mess += "!";
                MessageBox.Show(mess, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                AccontoCorrente = new Prenotazioniacconti();
                AccontoCorrente.TipoDocumento = "RF";
                AccontoCorrente.swAccontoAgenzia = ItemCorrente.swAccontoAgenzia;
                if (AccontoCorrente.swAccontoAgenzia == null) AccontoCorrente.swAccontoAgenzia = false;
                // First() throws unless the booking's structure is in ListaStruttureRicettive. A
                // structure printing "FT" forces an invoice whatever the billing target.
                if (ListaStruttureRicettive.First(x => x.Id == ItemCorrente.IdStrutturaRicettiva).TipoStampaCorrispettivi == "FT")
                {
                    AccontoCorrente.TipoDocumento = "FT";
                }
                else
                {
                    // Agency deposits become "FT" unless htlswDocumentoRF is true, and non-agency
                    // deposits keep the default "RF".
                    if (ItemCorrente.swAccontoAgenzia == true)
                    {
                        if (ItemCorrente.Clifor?.htlswDocumentoRF == true) AccontoCorrente.TipoDocumento = "RF";
                        else AccontoCorrente.TipoDocumento = "FT";
                    }
                }
                // The first cash payment type is preferred, then the first in the list. An empty
                // list leaves IdTipoIncasso unset.
                if (ListaTipiIncasso.Count() > 0)
                {
                    if (ListaTipiIncasso.FirstOrDefault(x => x.swContanti == true) != null)
                        AccontoCorrente.IdTipoIncasso = (int)ListaTipiIncasso.FirstOrDefault(x => x.swContanti == true).Id;
                    else
                        AccontoCorrente.IdTipoIncasso = (int)ListaTipiIncasso.First().Id;
                }
                // The detail list is copied, and it and the TXTACC texts both get a blank entry at
                // index 0, so each list starts with an empty choice.
                ListaDettaglioAcconti = new ObservableCollection<Prenotazionidettaglio>(ItemCorrente.ListaDettaglio);
                ListaDettaglioAcconti.Insert(0, new Prenotazionidettaglio { Descrizione = "" });
                ListaTestiAcconti = Libreria.TabellaParametri.LetturaTabella("TXTACC", new TestiAcconti());
                ListaTestiAcconti.Insert(0, new TestiAcconti { Descrizione = "" });
                UCPrenotazioniAccontiGestione UCPageGestAcconti = new UCPrenotazioniAccontiGestione(this);
                // Bonus fields are reset so values from an earlier deposit do not carry over.
                CodiceBonus = null;
                ImportoBonus = null;
                // Clearing first leaves the entry control as the only child of the frame.
                FrameGestione.Children.Clear();
                FrameGestione.Children.Add(UCPageGestAcconti);
                swPdf = false;
            }
        }

        internal void EsciPageAccontiGestione()
        {
            // A new list control is created on each return, bound to this same view model.
            UCPrenotazioniAcconti UCPageAcconti = new UCPrenotazioniAcconti(this);
            FrameGestione.Children.Clear();
            FrameGestione.Children.Add(UCPageAcconti);
        }
        #endregion
    }
}
