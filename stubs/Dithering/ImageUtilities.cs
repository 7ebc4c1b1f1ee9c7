// A stand-in for the dithering library the program used, written here.
// Moves pixels between Bitmaps and row-major ArgbColor arrays, always through 32bpp ARGB.

using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Runtime.InteropServices;

namespace Dithering.Helpers
{
    public static class ImageUtilities
    {
        // A 32bpp ARGB copy of the image at its pixel size (DrawImage at a rectangle ignores DPI).
        public static Bitmap Copy(Image image)
        {
            if (image == null) throw new ArgumentNullException(nameof(image));
            var copy = new Bitmap(image.Width, image.Height, PixelFormat.Format32bppArgb);
            using (var g = Graphics.FromImage(copy))
            {
                g.Clear(Color.Transparent);
                g.DrawImage(image, new Rectangle(0, 0, image.Width, image.Height));
            }
            return copy;
        }

        public static ArgbColor[] GetPixelsFrom32BitArgbImage(Bitmap bitmap)
        {
            if (bitmap == null) throw new ArgumentNullException(nameof(bitmap));
            if (bitmap.PixelFormat != PixelFormat.Format32bppArgb)
            {
                using (var copy = Copy(bitmap)) return GetPixelsFrom32BitArgbImage(copy);
            }
            int width = bitmap.Width, height = bitmap.Height;
            var result = new ArgbColor[width * height];
            var row = new int[width];
            BitmapData data = bitmap.LockBits(new Rectangle(0, 0, width, height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
            try
            {
                for (int y = 0; y < height; y++)
                {
                    Marshal.Copy(IntPtr.Add(data.Scan0, y * data.Stride), row, 0, width);
                    for (int x = 0; x < width; x++)
                    {
                        int v = row[x];
                        result[y * width + x] = new ArgbColor((byte)(v >> 24), (byte)(v >> 16), (byte)(v >> 8), (byte)v);
                    }
                }
            }
            finally
            {
                bitmap.UnlockBits(data);
            }
            return result;
        }

        public static Bitmap ToBitmap(ArgbColor[] data, Size size)
        {
            if (data == null) throw new ArgumentNullException(nameof(data));
            if (data.Length < size.Width * size.Height) throw new ArgumentException("Fewer pixels than the size holds.", nameof(data));
            var bitmap = new Bitmap(size.Width, size.Height, PixelFormat.Format32bppArgb);
            var row = new int[size.Width];
            BitmapData bits = bitmap.LockBits(new Rectangle(Point.Empty, size), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb);
            try
            {
                for (int y = 0; y < size.Height; y++)
                {
                    for (int x = 0; x < size.Width; x++)
                    {
                        ArgbColor c = data[y * size.Width + x];
                        row[x] = (c.A << 24) | (c.R << 16) | (c.G << 8) | c.B;
                    }
                    Marshal.Copy(row, 0, IntPtr.Add(bits.Scan0, y * bits.Stride), size.Width);
                }
            }
            finally
            {
                bitmap.UnlockBits(bits);
            }
            return bitmap;
        }
    }
}
