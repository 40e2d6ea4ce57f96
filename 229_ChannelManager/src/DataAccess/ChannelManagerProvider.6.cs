/*
 * Looks up the Id of a reparti row whose TipoProduzione is 4, returning 0 when none exists.
 */
using ChannelManager.Model;
using HotelResData.DataContext;
using HotelResData.Model;
using HotelResData.WebService;
using Libreria;
using Libreria.HotelLib;
using Libreria.Models;
using Libreria.ModelProvider;
using Libreria.Models.Channel;
using System;
using System.Linq;

namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        internal Int32 GetIdRepartoExtra()
        {
            // Stays 0 when no row matches.
            Int32 idrep = 0;
            using (Libreria.DataContext.LibreriaDBContext context = new Libreria.DataContext.LibreriaDBContext())
            {
                // With no ordering, if several rows match, whichever one the database returns
                // first supplies the Id.
                var reparti = context.reparti.FirstOrDefault(x => x.TipoProduzione == 4f);
                if (reparti != null)
                {
                    idrep = reparti.Id;
                }
            }
            return idrep;
        }
    }
}
