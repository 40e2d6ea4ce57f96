/*
 * Checks that CancellazioneCassaVVM.CancellaCassa refuses a date equal to the working date, which
 * it reads from its private datalavoro field, set here by reflection on an instance built without
 * a constructor.
 */
using System;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using CancellazioneCassa.VVModel;

namespace Hotel.Tests
{
    public class CancellazioneCassaTests
    {
        [Fact]
        public void CancellaCassa_RifiutaLaDataDiLavoro()
        {
            var vm = (CancellazioneCassaVVM)RuntimeHelpers.GetUninitializedObject(typeof(CancellazioneCassaVVM));
            typeof(CancellazioneCassaVVM).GetField("datalavoro", BindingFlags.NonPublic | BindingFlags.Instance)
                .SetValue(vm, new DateTime(2024, 5, 10));
            vm.Data = new DateTime(2024, 5, 10);
            int prima;
            // Taking the count first limits the search to messages raised by this call. The lock
            // guards the static list shared by every test.
            lock (System.Windows.MessageBox.Shown) prima = System.Windows.MessageBox.Shown.Count;
            vm.CancellaCassa();
            lock (System.Windows.MessageBox.Shown)
                Assert.Contains("Impossibile cancellare la cassa per date superiori o uguali a quella di lavoro",
                    System.Windows.MessageBox.Shown.Skip(prima));
        }
    }
}
