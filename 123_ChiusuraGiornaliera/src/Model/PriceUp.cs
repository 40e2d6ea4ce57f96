/*
 * Plain JSON holders: a token with a status, a date string with untyped JArray rows, and a typed
 * record of date, room count and revenue.
 */
using System;
using Newtonsoft.Json.Linq;

namespace ChiusuraGiornaliera.Model
{
    public class PriceUpAuthentication
    {
        public string token { get; set; }
        public string status { get; set; }
    }
    public class PriceUpDati
    {
        public string date { get; set; }
        public JArray rows { get; set; }
    }
    public class PriceUpDato
    {
        public  DateTime Data { get; set; }
        public int camere { get; set; }
        public decimal revenue { get; set; }
    }
}
