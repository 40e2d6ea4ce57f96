/*
 * Part of the partial MovimentiMagazzinoVVM view model, declaring the nested enum TipoPannello
 * whose members name panel kinds.
 */
using System.Windows;
using System.Windows.Controls;
using FatturazioneElettronica.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using LibreriaModelStampe.Model;
using Main;
using Microsoft.EntityFrameworkCore;
using MovimentiMagazzino.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.PartiteAperte;
using LibreriaModelStampe;
using LibreriaStampe;
using LibreriaMagazzino;
using Microsoft.Data.SqlClient;
using Controlli;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM:ZENRELORModel
    {
        #region dichiarazioni
        public enum TipoPannello
        {
            /// <summary>
            /// Vuoto is the first member, so it has value 0 and is what an unassigned TipoPannello
            /// field or default(TipoPannello) holds. Reordering the members would change every
            /// underlying value.
            /// </summary>
            Vuoto,
            Articoli,
            AltriDati,
            Totali,
            Certificazione,
            Piede,
            Accise,
            Scadenze,
            Provvigioni,
            Partite,
            FE,
            Ricavo
        }
        #endregion
    }
}
