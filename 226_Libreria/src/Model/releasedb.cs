/*
 * Records one installed database version string with an optional installation date.
 */
using System;

namespace Libreria.Model
{
    public class releasedb
    {
        public int Id { get; set; }
        public string Versione { get; set; }
        public Nullable<System.DateTime> DataInstallazione { get; set; }
    }
}
