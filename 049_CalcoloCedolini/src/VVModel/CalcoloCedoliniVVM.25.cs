using System;
using CalcoloCedolini.Model;
using static Libreria.InfoGlobali;
using static LibreriaPaghe.Libreria;
using Controlli;
using System.Windows;
using System.ComponentModel;
using Libreria;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
       
        /// <summary>
        /// per il calcolo del tfm
        /// </summary>
        private void CalcoloTfm()
        {


            // Flat withholding rate in percent, used both as the stored rate and in the
            // withholding calculation below.
            int AliquotaTfR = 20;
        decimal TfmAzienda = 0;


            // The indemnity is the sum of this year's accrual, the current payslip's accrual and
            // earlier payslips' accruals; null values count as zero.
            TfmAzienda += DipendenteCorrente.Datiannuali.AccantonamentoAzienda ?? 0;
            TfmAzienda += CedolinoCorrente.Piede.AccantonamentoTfrAzienda ?? 0;            
            TfmAzienda += DatoStorico(StoricoCedolini, "AccantonamentoTfrAzienda");
            // With nothing accrued, no prompt is shown and the payslip is left untouched.
            if (TfmAzienda == 0) return;

            if (MessageBox.Show("Effettuo il calcolo del T.F.M.?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            AggiungiVoceCorpoAutomatica("T", 13, TfmAzienda);
           
            CedolinoCorrente.Piede.AliquotaTfr = AliquotaTfR;
            // Withholding is 20% rounded to cents: 1234.56 accrued gives 246.91.
            CedolinoCorrente.Piede.RitenuteSaldoTfr = Math.Round(TfmAzienda * AliquotaTfR / 100, 2);

            if (CedolinoCorrente.DatiTfr == null) CedolinoCorrente.DatiTfr = new Cedolinitfr();
            CedolinoCorrente.DatiTfr.TfrErogato = TfmAzienda;
            CedolinoCorrente.DatiTfr.RedditoRiferimento = TfmAzienda;
            CedolinoCorrente.DatiTfr.ImponibileTotale = TfmAzienda;
            CedolinoCorrente.DatiTfr.Imponibile2001 = TfmAzienda;


                // A zero withholding adds no entry, for example when a negative total cancels out.
                if (CedolinoCorrente.Piede.RitenuteSaldoTfr!=0)            
                    AggiungiVoceCorpoAutomatica("T", 5, CedolinoCorrente.Piede.RitenuteSaldoTfr);

            

        }


    }
}
