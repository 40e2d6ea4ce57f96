/*
 * Plain data holder for one regioni row, filled field by field by RegioniProvider.
 */
using System;

namespace Regioni.Model
{
    public class Regioni
    {
        public short Id { get; set; }
        public string Descrizione { get; set; }
        public Int16 CodiceErario { get; set; }
        public Int16 CodiceIstat { get; set; }

        
        public Regioni()
        {
        }

    }
}
