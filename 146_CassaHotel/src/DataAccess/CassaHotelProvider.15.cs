/*
 * Builds a short Italian message that links a cash-register document to the document on the other
 * side of a cancellation. It loads the record with the given id. A cancelled record is matched to
 * the document that cancelled it. Any other record is matched to the document it cancelled. The
 * result stays null when the record or its counterpart is not found.
 */
using Libreria;
using Libreria.Model;
using static Libreria.Enumerators;
using Libreria.DataAccess;
using System.Collections.Generic;
using System.Linq;
using static Controlli.DataGridCell;
using LibreriaHotel.Model;
using Libreria.DataContext;

namespace CassaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// Callers must handle a null return, which covers both an unknown id and a missing
        /// counterpart.
        /// </summary>
        internal string VisualizzaAnnullamento(int idcassa)
        {
            string messageSuccess = null;
            using (LibreriaDBContext ldc = new LibreriaDBContext())
            {
                var itemcassa = ldc.cassa.Where(Tcassa => Tcassa.Id == idcassa).ToList().FirstOrDefault();
                if (itemcassa != null)
                {
                    // A null swAnnullato counts as not cancelled, so that record takes the else
                    // branch.
                    if (itemcassa.swAnnullato.GetValueOrDefault())
                    {
                        // A cancelled document is found through the document that names bridator fiscal
                        // number in NumeroFiscaleAnnullato; if several match, the first returned
                        // is used.
                        var cassaAnnullo = ldc.cassa.Where(Tcassa => Tcassa.NumeroFiscaleAnnullato == itemcassa.NumeroFiscale).ToList().FirstOrDefault();
                        if (cassaAnnullo != null)
                        {
                            messageSuccess = "Documento emesso per annullamento: " + cassaAnnullo.DataDocumento.ToShortDateString() + " "+ cassaAnnullo.NumeroDocumento.ToString() + " (" + cassaAnnullo.NumeroFiscale + ")";
                        }
                    }
                    else
                    {
                        // This is the reverse lookup: the first record whose NumeroFiscale equals
                        // this record's NumeroFiscaleAnnullato is used.
                        var cassaAnnullato = ldc.cassa.Where(Tcassa => Tcassa.NumeroFiscale == itemcassa.NumeroFiscaleAnnullato).ToList().FirstOrDefault();
                        if (cassaAnnullato != null)
                        {
                            messageSuccess = "Documento annullato: " + cassaAnnullato.DataDocumento.ToShortDateString() + " "+ cassaAnnullato.NumeroDocumento.ToString() + " (" + cassaAnnullato.NumeroFiscale + ")";
                        }
                    }

                    
                }
            }
            // The value is read here, after the context has been disposed.
            return messageSuccess;
        }
    }
}
