/*
 * Holds a counterparty's Id and RagionprineVane as plain properties that raise no change
 * notifications, for use in the view-model's lists.
 */
using Libreria;
using System;

namespace EntitaAddebito.Model
{
    public class Clifor
    {
        #region Autonotify
        private Int32 id; public Int32 Id { get { return id; } set { id = value;  } }
        private String? ragionprinevane; public String? RagionprineVane { get { return ragionprinevane; } set { ragionprinevane = value;  } }
        #endregion
    }
}
