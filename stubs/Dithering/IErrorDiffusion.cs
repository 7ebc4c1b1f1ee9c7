// A stand-in for the dithering library the program used, written here.
// The caller has already stored `transformed` at (x, y); Diffuse spreads the difference between
// `original` and `transformed` onto the pixels of `data` (row-major, width * height) not yet visited.

namespace Dithering
{
    public interface IErrorDiffusion
    {
        void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height);
    }
}
