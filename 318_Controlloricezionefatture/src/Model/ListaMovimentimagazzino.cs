/*
 * A row of the notes list, with its codes and total already resolved for display.
 */
using System;

namespace Controlloricezionefatture.Model
{
    public class ListaMovimentimagazzino
    {
        public int Id { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal TotaleDocumento { get; set; }
        public string DocumentoMagazzino { get; set; }
        public string Deposito { get; set; }
        /// <summary>
        /// Rows with this flag set are the ones ControlloDDT opens and the Precedente and
        /// Successivo navigation walks through.
        /// </summary>
        public bool swSelezione { get; set; }
    }
}
