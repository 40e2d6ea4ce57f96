/*
 * Records one installed program version with an optional date, a Username and a nullable
 * LicenzaUso value.
 */
using System;

namespace Libreria.Model
{
    public class releaseprg
    {
        public int Id { get; set; }
        public string Versione { get; set; }
        public Nullable<System.DateTime> DataInstallazione { get; set; }
        public string Username { get; set; }
        public Nullable<int> LicenzaUso { get; set; }
    }
}
