using System;

namespace UdpVerify
{
    /// <summary>
    /// This is the Verify DLL.
    /// </summary>
    public class Verify
    {
        public Verify() { }

        /// <summary>
        /// This verifies waypoint and tracking packets.  There is a 
        /// 2-digit checksum on the end of the packet.  
        /// </summary>
        public bool verifypacket(ref byte[] data)
        {
            int plen = 0;

            // Requires at least one payload byte before the two checksum digits.
            if (data.Length < 3) return false;
            
            // finding the CS index
            plen = data.Length - 2;

            byte c = 0;
            for (int i = 0; i < plen; i++)
            {
                // The sum wraps at 256 before the modulo 100, so payload bytes totalling 300 give
                // 44.
                c += data[i];
            }

            // this is the checksum
            c %= 100;

            // get what we have as a checksum
            byte csn = (byte)((data[plen] - 48) * 10);
            csn += (byte)(data[plen + 1] - 48);

            // if they match, clip it to the size without the checksum
            if (c != csn) return false;
            // Replaces the caller's array with a copy holding only the payload.
            Array.Resize(ref data, plen);
            return true;
        }
    }
}
