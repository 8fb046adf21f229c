/*
 * Pairs a numeric code with a publisher name in a small value type.
 */
using System;
using System.Security;
using System.Security.Cryptography;
using System.Windows.Forms;

namespace CALRIRIA.STRUTTURE.Editori
{
    public struct Editori
    {
        public double CODED;
        public String EDITORE;

        public Editori(double icoded, string iEditore)
        {
            // Resets every field to its default before the two assignments.
            this = new Editori();
            CODED = icoded;
            EDITORE = iEditore;
        }
    }
}
