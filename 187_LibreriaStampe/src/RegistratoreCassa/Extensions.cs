/*
 * Adds a ForEach extension that runs an action on each element of any sequence in order;
 * JsonHelper uses it to write indentation.
 */
using System;
using System.Collections.Generic;

namespace LibreriaStampe.RegistratoreCassa
{
    internal static class Extensions
    {
        public static void ForEach<T>(this IEnumerable<T> ie, Action<T> action)
        {
            foreach (var i in ie)
            {
                action(i);
            }
        }
    }
}
