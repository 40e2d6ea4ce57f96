/*
 * Declares an empty provider class with a do-nothing parameterless constructor, holding no state
 * or members.
 */
using System.Data.SqlClient;

using LibreriaMagazzino;
using MovimentazioneArticoli.Model;
using System.Linq.Expressions;

namespace MovimentazioneArticoli.DataAccess
{
    public class MovimentazioneArticoliProvider
    {
        public MovimentazioneArticoliProvider()
        {
           
        }
    }
}
