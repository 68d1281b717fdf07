/*
 * Converts a System.Drawing image into a frozen WPF BitmapSource by going through a GDI bitmap
 * handle. The handle is freed through the gdi32 DeleteObject import once the WPF copy exists, and
 * conversion back is ignored.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Windows;
using System.Windows.Data;
using System.Windows.Interop;
using System.Windows.Media;
using System.Windows.Media.Imaging;

namespace SeltaLor.Converters
{
    /// <summary>
    /// System.Drawing.Image から System.Windows.Media.ImageSource への変換を行います。
    /// </summary>
    [ValueConversion(typeof(System.Drawing.Image), typeof(System.Windows.Media.ImageSource))]
    public class ImageToImageSourceConverter : IValueConverter
    {
        /// <summary>
        /// GDI リソースを開放します。
        /// </summary>
        /// <param name="hObject">オブジェクト</param>
        /// <returns>成功した場合は true ; 呼び出しが失敗した場合は false。 詳細なエラー情報を取得するには、 GetLastError 関数を呼び出します。</returns>
        [DllImport("gdi32")]
        protected static extern bool DeleteObject(IntPtr hObject);

        public virtual object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // Null or any value that is not an Image yields null.
            var img = value as Image;
            if (img == null)
            {
                return null;
            }
            ImageSource bitmapSource;
            var bitmap = img as Bitmap;
            if (bitmap == null)
            {
                // An Image that is not a Bitmap, such as a metafile, is first drawn into a new
                // Bitmap, because GetHbitmap exists only on Bitmap.
                bitmap = new Bitmap(img);
            }
            // GetHbitmap allocates a GDI handle that the garbage collector does not release. The
            // finally block deletes it even when creating the BitmapSource throws.
            var hbm = bitmap.GetHbitmap();
            try {
                var bs = Imaging.CreateBitmapSourceFromHBitmap(hbm, IntPtr.Zero, Int32Rect.Empty, BitmapSizeOptions.FromWidthAndHeight(bitmap.Width, bitmap.Height));
                // Freezing makes the BitmapSource immutable, so it can be used from other threads
                // than the one that created it.
                if (bs.CanFreeze)
                {
                    bs.Freeze();
                }
                bitmapSource = bs;
            } finally {
                DeleteObject(hbm);
            }
            return bitmapSource;
        }


        public virtual object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return Binding.DoNothing;
        }
    }
}
