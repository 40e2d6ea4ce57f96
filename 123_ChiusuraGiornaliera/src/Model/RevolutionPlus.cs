/*
 * Plain JSON holders: a login body with u, p and pId, and a reply with a token and a list of days,
 * each day holding a list of entries. RevolutionPlusDatoAppoggio repeats an entry's fields beside
 * a DateTime day, so one object carries what the nested form splits across two levels.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json.Linq;

namespace ChiusuraGiornaliera.Model
{
    public class RevolutionPlusAuthentication
    {
        public string u { get; set; }
        public string p { get; set; }
        public int pId { get; set; }
    }
    public class RevolutionPlusDati
    {
        public string token { get; set; }
        public List<RevolutionPlusDatoGiorno> days { get; set; }
    }
    public class RevolutionPlusDatoGiorno
    {
        public string day { get; set; }
        public List<RevolutionPlusDato> data { get; set; }
    }
    public class RevolutionPlusDato
    {
        public string c { get; set; }
        public string t { get; set; }
        public int o { get; set; }
        public decimal r { get; set; }
        public int g { get; set; }
    }
    public class RevolutionPlusDatoAppoggio
    {
        public DateTime day { get; set; }
        public string c { get; set; }
        public string t { get; set; }
        public int o { get; set; }
        public decimal r { get; set; }
        public int g { get; set; }
    }
}
