/*
 * Counterparty row for the DF section with a required DataOperazione and Importo, which hold their
 * type defaults until set, plus NoleggioLeasing, Provenienza and a nullable module number.
 */
using System;

namespace Libreria.Model
{
    public class spesometrodf
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public System.DateTime DataOperazione { get; set; }
        public decimal Importo { get; set; }
        public string NoleggioLeasing { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
