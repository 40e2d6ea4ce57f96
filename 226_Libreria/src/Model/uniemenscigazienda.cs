/*
 * Stores one CIG authorisation for a company declaration, with a number, a type and a nullable
 * amount. Its tag list starts empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class uniemenscigazienda
    {
        public uniemenscigazienda()
        {
            this.uniemenstag = new List<uniemenstag>();
        }

        public int Id { get; set; }
        public int IdUniemensAzienda { get; set; }
        public string NumeroAutorizzazione { get; set; }
        public string Tipo { get; set; }
        public Nullable<decimal> Importo { get; set; }
    
        public virtual uniemensazienda uniemensazienda { get; set; }
        public virtual List<uniemenstag> uniemenstag { get; set; }
    }
}
