/*
 * Suspended invoice row with document total, amount collected and Saldo; Saldo is stored as set,
 * not computed here.
 */
using System;
using Libreria;

namespace QuadraIvaCassa.Model
{
    public class FTSospese:ZENRELORModel
    {     
        public string RagionprineVane { get; set; }
  
        public DateTime DataDocumento { get; set; }
 
        public string NumeroDocumento { get; set; }
  
        public decimal ImportoDocumento { get; set; }

        public decimal ImportoIncassato { get; set; }
  
        public decimal Saldo { get; set; }
      
    }
}
