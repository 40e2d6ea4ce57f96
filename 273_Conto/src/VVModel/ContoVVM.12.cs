/*
 * Part of the account view-model that handles the parking pop-up, the check for a lodged guest,
 * and the dialogs for electronic-invoice data and receipt (RT) data. GestioneDatiFe picks the
 * dialog from the current register's document type. Both dialogs receive this view-model, and
 * AggiornaContante runs only after a dialog is confirmed.
 */
using Conto.Model;
using System.Windows;
using Microsoft.CSharp.RuntimeBinder;
using LibreriaMath = Libreria.FunzioniMatematiche;
using LibreriaStringhe = Libreria.FunzioniStringhe;
using LibreriaDate = Libreria.FunzioniDate;
using Libreria;
using Conto.DataAccess;
using Conto.Enum;
using System.ComponentModel;
using Conto.Stampe;
using LibreriaHotel.Model;
using System.Runtime.CompilerServices;
using Linq = System.Linq;
using Controlli;
using Conto.Class.RESTAPI;
using Conto.JAAdaptive.Client;
using Conto.FatturaElettronica;
using System.Windows.Controls;
using LibreriaModelStampe.Model;
using LibreriaHotel.Delegati;
using LibreriaStampe;

#pragma warning disable CS8600, CS8602, CS8603, CS8618

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        #region Pop-Up Parcheggio

        internal void ElencoParcheggio()
        {
            // The list is loaded for the current structure and working date before the page is
            // shown, so the page opens with fresh data.
            ListaParcheggio = provider.CaricaParcheggio(StrutturaCorrente.Id, DatiGeneraliHotel.DataLavoro);
            InfoPage.VediPage<UCContoElencoParcheggio>(ListaUC, this);
        }

        internal void EsciPageElencoParcheggio()
        {
            InfoPage.EsciPage(ListaUC);
        }

        internal void LiberaParcheggio()
        {
            // This frees whatever ListaParcheggio holds at the time of the call, which is the list
            // from the most recent ElencoParcheggio.
            provider.LiberaParcheggio(ListaParcheggio);
        }

        #endregion

        internal bool ControlloClienteAlloggiato(int? idanagrafica)
        {
            return provider.ControlloClienteAlloggiato(idanagrafica);
        }

        internal void GestioneDatiFe()
        {
            // "RF" goes to the receipt dialog, and "FT" or "NC" opens the invoice dialog. Any
            // other type does nothing.
            if (CassaCorrente.TipoDocumento == "RF")
                GestioneDatiRT();
            else if (CassaCorrente.TipoDocumento == "FT" || CassaCorrente.TipoDocumento == "NC")
            {
                // Only DatiFe is tested, and DatiFeDoc is created together with it, so existing
                // invoice data is kept when the dialog is opened again.
                if (CassaCorrente.DatiFe == null)
                {
                    CassaCorrente.DatiFe = new();
                    CassaCorrente.DatiFeDoc = new();
                }

                WPFContoDatiFe popUpDatiFe = new WPFContoDatiFe(this);
                popUpDatiFe.ShowDialog();

                // A dialog that is closed without confirming (null or false) returns before the
                // cash amount is updated.
                if (popUpDatiFe.DialogResult == null || popUpDatiFe.DialogResult == false)
                    return;

                AggiornaContante();
            }
        }

        internal void GestioneDatiRT()
        {
            WPFContoDatiRT popUpDatiRT = new WPFContoDatiRT(this);
            popUpDatiRT.ShowDialog();

            if (popUpDatiRT.DialogResult == null || popUpDatiRT.DialogResult == false)
                return;

            // If both conditions fail, only the e-mail message is shown, because swPdf is already
            // false by the time the holder check runs.
            if (swPdf == true && string.IsNullOrEmpty(EmailPdf))
            {
                MessageBox.Show("Per creare lo scontrino in PDF è obbligatorio inserire un'indirizzo E-mail", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swPdf = false;
            }

            if (swPdf == true && FunzioniNumeriche.IsNullOrZero(CassaCorrente.IdAnagraficaIntestatario))
            {
                MessageBox.Show("Per creare lo scontrino in PDF è obbligatorio inserire un intestatario conto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swPdf = false;
            }

            AggiornaContante();
        }
    }
}
#pragma warning restore CS8600, CS8602, CS8603, CS8618
