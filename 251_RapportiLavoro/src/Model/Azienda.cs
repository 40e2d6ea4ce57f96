/*
 * Plain data holder for a company: identifier, numeric code and name text.
 */
using System;

namespace RapportiLavoro.Model
{
    public class Azienda
    {
        public int Id { get; set; }
        public int Codice { get; set; }
        public String RagionprineVane { get; set; }
    }
}
