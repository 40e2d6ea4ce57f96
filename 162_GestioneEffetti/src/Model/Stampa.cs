/*
 * One row of the bills print report, filled from a bill and its customer and sorted by due date.
 */
using System;

namespace GestioneEffetti.Model
{
    public class Stampa
    {

        public int NumeroEffetto { get; set; }

        public int NumeroDistinta { get; set; }

        public DateTime DataScadenza { get; set; }

        public string TipoEffetto { get; set; }

        public decimal ImportoEffetto { get; set; }

        public string RagionprineVaneCliente { get; set; }

    }
}
