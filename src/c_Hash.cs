using System; using System.Collections.Generic; using System.Diagnostics; using System.Drawing; using System.IO; using System.Runtime.CompilerServices; using System.Windows.Forms; using Microsoft.VisualBasic; using Microsoft.VisualBasic.CompilerServices;
using _Log_;
namespace Calleza
{

    /// <summary>
    /// Accumulating 8-byte hash: each H overload folds its value into M, so the result depends on
    /// every earlier call and on their order.
    /// </summary>
    public class c_Hash
    {
        /// <summary>
        /// Hash state, zero after construction; To_Str, To_R_Str and To_U64 read it without
        /// changing it.
        /// </summary>
        public byte[] M;


        [DebuggerNonUserCode]
        public c_Hash()
        {

            this.M = new byte[8];
        }

        /// <summary>
        /// Requires V to hold at least 8 bytes. Each state byte is run through the HM lookup table
        /// once per input byte, and V[0] is bumped between state bytes (wrapping at 256), so the
        /// eight state bytes see slightly different inputs. V is modified.
        /// </summary>
        private void HF(byte[] V)
        {
            int x = 0;
            do
            {
                int Z = 0;
                do
                {
                    M[x] = m_Hash.HM[M[x] ^ V[Z]];
                    Z += 1;
                }
                while (Z <= 7);
                unchecked { ++V[0]; }
                x += 1;
            }
            while (x <= 7);

        }
        public void H(c_Hash V)
        {
            // Cloned because HF increments V[0], which would otherwise alter the other hash's
            // state.
            HF((byte[])V.M.Clone());
        }
        public void H(bool V) { HF(new s_I64.I64(V).To_Bytearray()); }
        public void H(int V) { HF(new s_I64.I64(V).To_Bytearray()); }
        public void H(List<int> V)
        {
            foreach (int I in V)
                { H(I); }
        }

        public void H(double V) { HF(new s_I64.I64(V).To_Bytearray()); }

        public void HB(byte[] V)
        {
            // Each byte goes through H(int); chars in H(string) do the same.
            foreach (byte B in V)
                { H(B); }
        }

        public void H(double[] V)
        {
            foreach (double D in V)
                { H(D); }
        }
        public void H(string V)
        {
            foreach (char C in V)
                { H(C); }
        }
        public void H(_Punkt._P P)
        {
            H(P.X);
            H(P.Y);
            H(P.Z);
            H(P.R);
        }
        public void H(_Linie._L L)
        {
            H(L.P);
            H(L.Q);
        }
        public void H(List<_K> K)
        {
            foreach (var k in K)
                {
                    // A class cannot pass 'this' by ref, so a local reference is passed instead.
                    c_Hash This = this;
                    k.Hash(ref This);
                }
        }
        public string To_Str()
        {
            string r_Str = "";
            int x = 7;

            do
            {
                // Runs from M[7] down to M[0]; PadLeft keeps two digits per byte, e.g. 10 gives
                // "0A", for 16 characters in all.
                r_Str += Conversion.Hex(M[x]).PadLeft(2, '0');
                x += -1;
            }
            while (x >= 0);

            return r_Str;
        }
        public string To_R_Str(int Bytes = 8, bool Checksum = false)
        {
            string r_Str = "";
            // Bytes must be 0 to 8. With 8, an underscore follows indices 6, 4 and 2, e.g.
            // "AABB_CCDD_EEFF_0011".
            for (int x = Bytes - 1; x >= 0; x += -1)
                {
                    r_Str += Conversion.Hex(M[x]).PadLeft(2, '0') + Boolean_Extensions.S(x % 2 == 0 && x != 0, "_", "");
                }

            if (Checksum)
                {
                    var C = new c_Hash();
                    C.H(r_Str);
                    // The checksum is M[0] of a fresh hash of the text built so far, as two hex
                    // digits.
                    r_Str += "_" + C.To_R_Str(1);
                }

            return r_Str;
        }

        public void Print()
        {
            Debugging.DP(To_Str());
        }
        public ulong To_U64()
        {
            return new s_I64.I64(M).U64;
        }
        public string Cachefile()
        {
            return cd.Dir.Cache + @"\" + To_Str() + ".dat";
        }
        public string H_Str(string S)
        {
            // Hashes into the existing state, so earlier calls change the result.
            H(S);
            return To_Str();
        }
        public string H_R_Str(string S, int Bytes = 8, bool Checksum = false)
        {
            H(S);
            return To_R_Str(Bytes, Checksum);
        }
    }


}
