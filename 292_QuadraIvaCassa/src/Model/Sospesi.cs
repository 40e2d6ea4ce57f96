/*
 * Two open-item models derived from ZENRELORModel, both with plain auto-properties that raise no
 * change notifications.
 */
using System;
using Libreria;

namespace QuadraIvaCassa.Model
{
   /// <summary>
   /// Open item of a counterparty with bridator remaining balance.
   /// </summary>
   public class Sospesi:ZENRELORModel
    {       
        public string RagionprineVane { get; set; }
  
        public DateTime DataDocumento { get; set; }
  
        public string NumeroDocumento { get; set; }
  
        public decimal Saldo { get; set; }
        
    }


    /// <summary>
    /// Open total per prima nota entry and counterparty, held in TotaleSospeso.
    /// </summary>
    public class PartiteSospese : ZENRELORModel
    {
        public int IdPn { get; set; }

        public int IdClifor { get; set; }

        public string RagionprineVane { get; set; }

        public DateTime DataDocumento { get; set; }

        public string NumeroDocumento { get; set; }

        public decimal TotaleSospeso { get; set; }

    }
}
