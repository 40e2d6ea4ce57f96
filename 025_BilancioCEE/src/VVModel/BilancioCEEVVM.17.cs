/*
 * Opens the Tassonomiani edit page with reset state, provides two filter predicates, and raises
 * property-change notifications.
 */
using System.ComponentModel;
using Microsoft.EntityFrameworkCore;
using BilancioCEE.Model;
using LibreriaContabilita;
using GestioneAnagrafica.Model;
using System.Windows.Controls;
using Controlli;
using System.Xml.Serialization;
using System.Windows.Documents.Serialization;
using System.Windows.Xps.Packaging;
using System.Windows;
using Main;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Clears XBRL, resets the previous-row fields and creates new objects before VediPage
        /// runs, so the page bound to this view-model doesn't show data from the last edit.
        /// </summary>
        public void VegiPageTassomoniaModifica()
        {
            this.XBRL = string.Empty;

            this.TipoValorePrecedente = "S";
            this.IdProspettoPrecedente = 46;
            this.TipoImportoPrecedente = "M";
            this.RigaTotalePrecedente = 0;
            this.RigaTotaleAPPrecedente = 0;
            this.TotaleRigoPrecedente = 0;

            this.TaxModifica = new Tassonomiani();
            this.TaxAnnoModifica = new Tassonomianiesercizio();
            Libreria.InfoPage.VediPage<UCBilancioCEETassomonieNIModifica>(ListaUC, this);
        }

        private bool nl(Prospettiniesercizio x)
        {
            return x.Esercizio == this.Esercizio;
        }

        /// <summary>
        /// If IdStudio is null, comparing an int with a null int? gives false, so no Studio
        /// matches.
        /// </summary>
        private bool of(Studio x)
        {
            return x.Id == AziendaCorrente.IdStudio;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscriber the event is null and nothing is raised.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
