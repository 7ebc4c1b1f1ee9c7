// A stand-in for the dithering library the program used, written here.
// The nine algorithms frmImages offers. Eight spread the error by the published weight matrix of
// their algorithm; RandomDithering compares each pixel with a random threshold instead.

using System;

namespace Dithering.Dithering
{
    // A weight matrix whose first row starts at the current pixel's row; the current pixel is at
    // column `origin` of that row (its weight and those left of it are 0).
    internal sealed class DiffusionMatrix
    {
        private readonly int[,] _weights;
        private readonly int _origin;
        private readonly int _divisor;

        public DiffusionMatrix(int[,] weights, int origin, int divisor)
        {
            _weights = weights;
            _origin = origin;
            _divisor = divisor;
        }

        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
        {
            int er = original.R - transformed.R;
            int eg = original.G - transformed.G;
            int eb = original.B - transformed.B;
            if (er == 0 && eg == 0 && eb == 0) return;
            for (int row = 0; row < _weights.GetLength(0); row++)
            {
                int ty = y + row;
                if (ty >= height) break;
                for (int col = 0; col < _weights.GetLength(1); col++)
                {
                    int w = _weights[row, col];
                    if (w == 0) continue;
                    int tx = x + col - _origin;
                    if (tx < 0 || tx >= width) continue;
                    int i = ty * width + tx;
                    ArgbColor p = data[i];
                    data[i] = new ArgbColor(p.A,
                        Clamp(p.R + er * w / _divisor),
                        Clamp(p.G + eg * w / _divisor),
                        Clamp(p.B + eb * w / _divisor));
                }
            }
        }

        private static byte Clamp(int v) => (byte)(v < 0 ? 0 : v > 255 ? 255 : v);

        public static readonly DiffusionMatrix FloydSteinberg = new DiffusionMatrix(new[,]
        {
            { 0, 0, 7 },
            { 3, 5, 1 },
        }, 1, 16);

        public static readonly DiffusionMatrix Burks = new DiffusionMatrix(new[,]
        {
            { 0, 0, 0, 8, 4 },
            { 2, 4, 8, 4, 2 },
        }, 2, 32);

        public static readonly DiffusionMatrix JarvisJudiceNinke = new DiffusionMatrix(new[,]
        {
            { 0, 0, 0, 7, 5 },
            { 3, 5, 7, 5, 3 },
            { 1, 3, 5, 3, 1 },
        }, 2, 48);

        public static readonly DiffusionMatrix Stucki = new DiffusionMatrix(new[,]
        {
            { 0, 0, 0, 8, 4 },
            { 2, 4, 8, 4, 2 },
            { 1, 2, 4, 2, 1 },
        }, 2, 42);

        public static readonly DiffusionMatrix Sierra3 = new DiffusionMatrix(new[,]
        {
            { 0, 0, 0, 5, 3 },
            { 2, 4, 5, 4, 2 },
            { 0, 2, 3, 2, 0 },
        }, 2, 32);

        public static readonly DiffusionMatrix Sierra2 = new DiffusionMatrix(new[,]
        {
            { 0, 0, 0, 4, 3 },
            { 1, 2, 3, 2, 1 },
        }, 2, 16);

        public static readonly DiffusionMatrix SierraLite = new DiffusionMatrix(new[,]
        {
            { 0, 0, 2 },
            { 1, 1, 0 },
        }, 1, 4);

        // Atkinson passes on only 6/8 of the error.
        public static readonly DiffusionMatrix Atkinson = new DiffusionMatrix(new[,]
        {
            { 0, 0, 1, 1 },
            { 1, 1, 1, 0 },
            { 0, 1, 0, 0 },
        }, 1, 8);
    }

    public sealed class FloydSteinberg : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.FloydSteinberg.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class Burks : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.Burks.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class JarvisJudiceNinke : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.JarvisJudiceNinke.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class Stucki : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.Stucki.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class Sierra3 : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.Sierra3.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class Sierra2 : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.Sierra2.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class SierraLite : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.SierraLite.Diffuse(data, original, transformed, x, y, width, height);
    }

    public sealed class Atkinson : IErrorDiffusion
    {
        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
            => DiffusionMatrix.Atkinson.Diffuse(data, original, transformed, x, y, width, height);
    }

    // Random threshold noise: the pixel just stored at (x, y) is replaced by black or white,
    // black when the original's luminance falls below a threshold drawn at random from 1..255,
    // so a grey of luminance L comes out white with probability about L / 255. Nothing spreads
    // to the neighbours. Alpha is kept.
    public sealed class RandomDithering : IErrorDiffusion
    {
        private readonly Random _random = new Random();

        public void Diffuse(ArgbColor[] data, ArgbColor original, ArgbColor transformed, int x, int y, int width, int height)
        {
            double luminance = 0.299 * original.R + 0.587 * original.G + 0.114 * original.B;
            byte level = luminance < _random.Next(1, 256) ? (byte)0 : (byte)255;
            data[y * width + x] = new ArgbColor(original.A, level, level, level);
        }
    }
}
