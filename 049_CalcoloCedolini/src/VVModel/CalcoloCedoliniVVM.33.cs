using CalcoloCedolini.UserControls;
using CalcoloCedolini.UserControls.Dialogs;
using CalcoloCedolini.Model;
using CalcoloCedolini.Model.Entrate;
using Libreria;
using Libreria.DB;
using Libreria.Gerarchia;
using Libreria.GestioneTabelle;
using Libreria.MessageBoxes;
using Libreria.Presenze;
using Libreria.Validation;
using LibreriaPaghe;
using LibreriaPaghe.Bilancino;
using LibreriaPaghe.Calcoli;
using LibreriaPaghe.Calcoli.Contabilizzazione;
using LibreriaPaghe.Calcoli.EventoCessazioneCigsStraordinaria;
using LibreriaPaghe.Calcoli.FasCigsStraordinaria;
using LibreriaPaghe.Calcoli.GestioneRuoliPersone;
using LibreriaPaghe.Calcoli.LiquidazioneTFR;
using LibreriaPaghe.Models.Collection;
using Microsoft.Win32;
using Ods;
using StampaInfortunio;
using StampaMalattie;
using StampaMalattieEdili;
using STL;
using System.ComponentModel;
using System.Data;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Threading;
using static CalcoloCedolini.Interfacce.InterfaceDT;
using static Libreria.SpettacoloAttesa;

namespace CalcoloCedolini.VVModel
{
    /// <summary>
    /// Converter dal codice evento al descrittivo.
    /// </summary>
    public class TipoEventoConverter : IValueConverter
    {
        #region Methods

        /// <summary>
        /// Converte il codice evento nel suo descrittivo.
        /// </summary>
        /// <param name="value">Il valore da convertire.</param>
        /// <param name="targetType">Il tipo di parametro target.</param>
        /// <param name="parameter">Il terzo parametro da utilizzare nella conversione.</param>
        /// <param name="culture">CultureInfo.</param>
        /// <returns>Returns la descrizione dell'evento.</returns>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Empty string is the result both for a missing code and for a code not found, so the
            // bound view never shows null.
            string desc = string.Empty;
            
            // Null and empty values are treated alike; the lookup below is skipped for them.
            if (value == null || string.IsNullOrEmpty(value.ToString()))
            {
                return desc;
            }            

            // Codes are looked up only in table 69 of the buffered tables; the first row whose
            // Codice equals the value's text wins if duplicates exist.
            desc = GestoreTabelle.TabellaTampone.Where(x => x.IdTabella == 69).FirstOrDefault(
                x => x.Codice == value.ToString())?.Descrizione ?? string.Empty;
            return desc;
        }

        /// <summary>
        /// Converte la descrizione nel codice evento (disabilitata, non viene utilizzata da questo programma).
        /// </summary>
        /// <param name="value">Il valore da convertire.</param>
        /// <param name="targetType">Il tipo di parametro target.</param>
        /// <param name="parameter">Il terzo parametro da utilizzare nella conversione.</param>
        /// <param name="culture">CultureInfo.</param>
        /// <returns>Null.</returns>
        public object? ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // One-way binding only: returning null means edits in the view never write a code back
            // to the source.
            return null;
        }
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    /// <summary>
    /// Holding area for the amounts gathered while a pay slip is computed; the arrays are allocated
    /// here so callers can index them without a null check.
    /// </summary>
    internal class AppoggioImponibili
    {
        #region Constructors

        public AppoggioImponibili()
        {
        }
        #endregion

        #region Properties

        public decimal accantonamentoforzato { get; set; }

        public decimal ammontarecompensisportivi = 0;

        public decimal ammontaremance = 0;

        public decimal ammontarepremi = 0;

        public decimal competenzelorde = 0;

        public decimal contributipremi { get; set; }

        /// <summary>
        /// Twelve fiscal taxable slots, one more than the eleven withholding slots below, so the
        /// two arrays cannot be indexed in step past slot 10.
        /// </summary>
        public decimal[] imponibilifiscali = new decimal[12];

        /// <summary>
        /// The 9 by 7 shape must stay the same as ritenuteazienda and ritenutprinevani, which are
        /// indexed with the same pair of indices.
        /// </summary>
        public decimal[,] imponibilisociali = new decimal[9, 7];

        public decimal imponibilemance = 0;

        public decimal imponibilepremi = 0;

        public decimal ritenutemance { get; set; }

        public decimal[,] ritenuteazienda = new decimal[9, 7];

        public decimal[] ritenutefiscali = new decimal[11];

        public decimal ritenutepremi { get; set; }

        public decimal[,] ritenutprinevani = new decimal[9, 7];

        public bool swammalato { get; set; }

        public bool swesclusionedetassazionemance { get; set; }

        public bool swesclusionedetassazionepremi { get; set; } = false;

        /// <summary>
        /// Seven flags, matching the second dimension of the 9 by 7 social arrays.
        /// </summary>
        public bool[] swritenuteelam = new bool[7];
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Nested Types

        private sealed partial class fb
        {
            #region Methods

            /// <summary>
            /// True when the period ends on or after the event's day, so a period ending exactly on
            /// that day still counts.
            /// </summary>
            internal bool aoi(PeriodoEvento x)
                => x.FinoA >= this.prggiornoevento;
            #endregion
        }
        private sealed class fj
        {
            #region Fields

            public Cedolinieventicalcoli item;
            #endregion

            #region Methods

            /// <summary>
            /// Nullable equality written out: two nulls match, and a null never matches a value, so
            /// 0 cannot stand in for a missing code.
            /// </summary>
            internal bool aoy(Cedolinicorpo z)
            {
                int? nullable = z.IdVoce;
                int? codiceIndennita = this.item.CodiceIndennita;
                return nullable.GetValueOrDefault() == codiceIndennita.GetValueOrDefault() & nullable.HasValue == codiceIndennita.HasValue;
            }
            #endregion
        }
        private sealed class fk
        {
            #region Fields

            public Rapportilavororatei rlr;
            #endregion

            #region Methods

            /// <summary>
            /// Unlike the check above, a null VoceCedolino matches nothing, not even Id 0, because
            /// HasValue must be true.
            /// </summary>
            internal bool aoz(Vocipaga x)
            {
                int id = x.Id;
                int? voceCedolino = this.rlr.VoceCedolino;
                return id == voceCedolino.GetValueOrDefault() & voceCedolino.HasValue;
            }

            internal bool apa(Vocipaga x)
            {
                int id = x.Id;
                int? voceCedolino = this.rlr.VoceCedolino;
                return id == voceCedolino.GetValueOrDefault() & voceCedolino.HasValue;
            }

            internal bool apb(Vocipaga x)
            {
                int id = x.Id;
                int? voceCedolino = this.rlr.VoceCedolino;
                return id == voceCedolino.GetValueOrDefault() & voceCedolino.HasValue;
            }
            #endregion
        }
        #endregion
    }
}
