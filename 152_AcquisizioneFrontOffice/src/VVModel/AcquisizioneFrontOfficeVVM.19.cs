/*
 * Part of AcquisizioneFrontOfficeVVM: opens the movement editor for the current mapping, raises
 * property change notifications, and supplies match predicates that compare a record with a value
 * of EsportaCorrente or RaccordoCorrente. The editor method and the sottoconto predicates all read
 * RaccordoCorrente, so it must be set before they run.
 */
using AcquisizioneFrontOffice.Dialog;
using AcquisizioneFrontOffice.Model;
using Controlli;
using Controlli.Command;
using GestioneAnagrafica.Dialog;
using Libreria;
using Libreria.GestioneLogin;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LibreriaHotel.Command;
using LibreriaMagazzino.Model;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System.ComponentModel;
using System.Diagnostics.Metrics;
using System.Runtime.CompilerServices;
using System.Security.Policy;
using System.Transactions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using static Libreria.FunzioniC;
using static Libreria.Transazioni;
using static Libreria.UC_GestioneAnagrafica_FE;
using static LibreriaContabilita.FunzioniContabilita;
using static LibreriaContabilita.FunzioniPrimanota;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        private void RichiamoAcquisizioneMovimenti()
        {
            // An Id of 0 is treated as a mapping not yet saved, so the editor does not open for it
            // and nothing below changes.
            if (RaccordoCorrente != null && RaccordoCorrente.Id != 0)
            {
                // The mapping buttons stay hidden while the editor is open, so the mapping cannot
                // be created, changed, deleted or duplicated under bridator movements.
                UCAFOR!.btnNuovoRaccordo.Visibility = Visibility.Hidden;
                UCAFOR!.btnAggiornaRaccordo.Visibility = Visibility.Hidden;
                UCAFOR!.btnCancellaRaccordo.Visibility = Visibility.Hidden;
                UCAFOR!.btnDuplicaRaccordo.Visibility = Visibility.Hidden;
                // New commands are built on every opening; the second delegate of each decides
                // when update and delete can run.
                AggiornaMovimentoCommand = new DelegateCommand((o) => AggiornaMovimento(), (o) => AbilitaAggiornaMovimentoCommand());
                CancellaMovimentoCommand = new DelegateCommand((o) => CancellaMovimento(), (o) => AbilitaCancellaMovimentoCommand());
                swButton = false;

                // Reset on every opening, so a filter value left from earlier does not carry over.
                TipoMovimentoFiltro = "A";
                swTipoRicavo = Visibility.Hidden;
                // A null swRicaviOspitiPassanti counts as false, leaving the control hidden.
                if (RaccordoCorrente.swRicaviOspitiPassanti ?? false) swTipoRicavo = Visibility.Visible;

                UserControl c = new UCAcquisizioneFrontOfficeRaccordoMovimenti(this);
                // Clearing first leaves the new editor as the only child of the frame.
                FrameGestione!.Children.Clear();
                FrameGestione!.Children.Add(c);
            }
        }


        protected void OnPropertyChanged(string propertyName)
        {
            // With no subscribers the null-conditional call does nothing.
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }




        /// <summary>
        /// EsportaCorrente must be set before this predicate runs; otherwise reading its property
        /// throws.
        /// </summary>
        private bool IsCausaleEsportazione(LibreriaContabilita.Model.Causalicontabili x) => x.Codice == EsportaCorrente!.CausaleContabile;
        private bool IsSottocontoSoggiorno(Pianoconti x) { return x.Id == RaccordoCorrente!.IdSottocontoSoggiorno; }
        /// <summary>
        /// The ?? null leaves the nullable id unchanged, so this predicate compares the same value
        /// as IsSottocontoOmaggio2.
        /// </summary>
        private bool IsSottocontoOmaggio(Pianoconti x) { return x.Id == (RaccordoCorrente!.IdSottocontoOmaggio ?? null); }
        private bool IsSottocontoSoggiorno2(Pianoconti x) { return x.Id == RaccordoCorrente!.IdSottocontoSoggiorno; }
        private bool IsSottocontoOmaggio2(Pianoconti x) { return x.Id == RaccordoCorrente!.IdSottocontoOmaggio; }
        private bool IsSottocontoTaxSoggiorno(Pianoconti x) { return x.Id == RaccordoCorrente!.IdSottocontoTaxSoggiorno; }
        private bool IsSottocontoSoggiorno3(Pianoconti x) { return x.Id == RaccordoCorrente!.IdSottocontoSoggiorno; }
    }
}
