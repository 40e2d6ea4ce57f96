/*
 * Checks ColorId as a change watcher on typed dataset rows. After AddEventHandler, assigning a
 * different value sets the row's AreaUpd and records the column in Campi under its table-qualified
 * name, with the ColorId's first argument as the value. SuspendHandler, RemoveEventHandler and
 * assigning an unchanged value leave both AreaUpd and Campi untouched. ControllaForzaturaQuadro
 * decides from its flag whether the recorded fields are kept.
 */
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;

namespace Tra750.Tests
{
    /// <summary>
    /// The sections the transfer writes are saved only when their row's AreaUpd is set: the ColorId
    /// of the return sets it when a watched value changes.
    /// </summary>
    public class ColorIdTests
    {
        private static ds750_110._750_110Row NuovaRiga(ds750_110 ds)
        {
            var dr = ds._750_110.New_750_110Row();
            dr.ChiavePadre = "0001";
            // AreaUpd starts false so each test can tell whether the handler set it.
            dr.AreaUpd = false;
            return dr;
        }

        [Fact]
        public void WatchedRow_ChangedValue_IsMarkedToWriteAndRecorded()
        {
            var ds = new ds750_110();
            var dr = NuovaRiga(ds);
            var c = new ColorId("CTB", "001", "0001", null);
            c.AddEventHandler(new DataRowBase[] { dr });
            dr.D10Prod = 1500;
            Assert.True(dr.AreaUpd);
            Assert.Equal("CTB", c.Campi["750_110.D10Prod"]);
        }

        [Fact]
        public void WatchedRow_SameValueOrSuspendedOrRemoved_IsNotMarked()
        {
            var ds = new ds750_110();
            var dr = NuovaRiga(ds);
            dr.D10Prod = 1500;
            var c = new ColorId("CTB", "001", "0001", null);
            c.AddEventHandler(new DataRowBase[] { dr });
            // Assigning the same 1500 again is not a change, so it must not mark the row.
            dr.D10Prod = 1500;
            c.SuspendHandler = true;
            dr.D10Forn = 20;
            c.SuspendHandler = false;
            c.RemoveEventHandler();
            dr.D10Agri = 7;
            Assert.False(dr.AreaUpd);
            Assert.Empty(c.Campi);
        }

        [Fact]
        public void ForcedSection_DropsTheFieldsThisTransferRecorded()
        {
            var ds = new ds750_110();
            var dr = NuovaRiga(ds);
            var c = new ColorId("CTB", "001", "0001", null);
            c.AddEventHandler(dr);
            dr.D10Prod = 10;
            // With a blank flag the recorded field stays; with "X", every field this ColorId
            // recorded is dropped.
            c.ControllaForzaturaQuadro(" ", ds);
            Assert.Single(c.Campi);
            c.ControllaForzaturaQuadro("X", ds);
            Assert.Empty(c.Campi);
        }
    }
}
