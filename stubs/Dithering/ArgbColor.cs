// A stand-in for the dithering library the program used, written here.
// One pixel as four 8-bit channels.

namespace Dithering
{
    public struct ArgbColor
    {
        public ArgbColor(byte a, byte r, byte g, byte b)
        {
            A = a;
            R = r;
            G = g;
            B = b;
        }

        public byte A { get; }
        public byte R { get; }
        public byte G { get; }
        public byte B { get; }
    }
}
