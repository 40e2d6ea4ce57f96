/*
 * Aggregate row for the SA section with a required NumeroOperazioni and ImportoComplessivo, both
 * zero on a new instance, plus NoleggioLeasing, Provenienza and a nullable module number.
 */
using System;

namespace Libreria.Model
{
    public class spesometrosa
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public int NumeroOperazioni { get; set; }
        public decimal ImportoComplessivo { get; set; }
        public string NoleggioLeasing { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
