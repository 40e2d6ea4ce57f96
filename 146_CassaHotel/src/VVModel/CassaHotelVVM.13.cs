/*
 * Prints a copy of the current cash document, choosing between two printing routines invoked by
 * name through LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo. Receipt-style documents
 * are passed directly, while all others are rebuilt into hotel bill rows that carry the company
 * header.
 */
using Controlli;
using CassaHotel.Model;
using System;
using System.ComponentModel;
using CassaHotel.DataAccess;
using LibreriaModelStampe.Model;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using LibreriaStampe;
using Libreria;
using System.Windows;
using LibreriaHotel.ModelLibreriaHotel;
using Microsoft.EntityFrameworkCore;
using System.Windows.Media.TextFormatting;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        internal void StampaCopia()
        {
            // Sets the global structure id from the current document before either printing branch
            // runs.
            Libreria.InfoGlobali.IdStrutturaRicettivaCorrente = (int)CassaCorrente.IdStrutturaRicettiva;
           
            // Only a document that already has a number can be copied; otherwise an error is shown
            // and nothing is printed.
            if(CassaCorrente.NumeroDocumento.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE! Il documento non risulta stampato!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            // All five conditions must hold: an RF document with a zero total and a closure
            // number, receipt number and register serial set goes here, while the same document
            // without a serial takes the other branch.
            if(CassaCorrente.Id != 0 &&
                CassaCorrente.TipoDocumento == "RF" &&  CassaCorrente.TotaleDocumento >= 0 &&
                !CassaCorrente.NumeroChiusuraRegCassa.IsNullOrZero() &&
                !CassaCorrente.NumeroScontrino.IsNullOrZero() &&
                !string.IsNullOrEmpty(CassaCorrente.MatricolaRegCassa))
            {
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)CassaCorrente, "Hotel.ContoHotel", "StampaCopiaCortesia");
            }
            else
            {
                ListaConti = new ObservableCollection<ContiHotel>();

                // If building the document detail fails, the method stops without printing.
                if (!CreaDettaglioDocumento(false)) return;
                ObservableCollection<ContiHotel> listacontibis = new ObservableCollection<ContiHotel>(listaconti);

                Aziende a = RicercaAziendaProvider.GetAzienda((int)StrutturaFiltro.IdAzienda);
                Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(a.IdAnagrafica);

                // Every row gets the same header, taken from the company of StrutturaFiltro rather
                // than from the document.
                foreach (var item in listacontibis)
                {
                    item.NomeAzienda = anag.RagionprineVane;
                    item.IndirizzoAzienda = anag.IndirizzoLegaleCompleto;
                    item.ComuneAzienda = anag.CapLegale.Trim() + " " + anag.DescrizioneComuneLegale;
                    item.TelefonoAzienda = "Tel. " + anag.NumeroTelefono1 + " - Fax. " + anag.NumeroFax;
                    item.DatiFiscaliAzienda = "P.IVA " + anag.PartitaIva.Trim() + " - Cod.fisc. " + anag.CodiceFiscale;
                }

                // The swFinestra flag is set on the first row only.
                listacontibis[0].swFinestra = true;

                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, listacontibis, "Hotel.ContoHotel", "StampaCopiaDocumento");
            }
        }
    }
}
