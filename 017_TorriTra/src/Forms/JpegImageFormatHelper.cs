/*
 * Saves a Bitmap as a JPEG at a chosen quality. SaveAsJpeg looks up the codec whose format ID
 * matches the JPEG GUID, builds a one-entry parameter set holding the quality value, and passes
 * both to Bitmap.Save.
 */
using System;
using System.Text;
using System.Drawing;
using System.Drawing.Imaging;

namespace TorriTra.Forms {
    public static class JpegImageFormatHelper {
        public static ImageCodecInfo GetJpegCoder() {
            ImageCodecInfo result = null;

            foreach (ImageCodecInfo test in ImageCodecInfo.GetImageDecoders())
                if (test.FormatID.Equals(ImageFormat.Jpeg.Guid)) {
                    // The first codec whose FormatID matches the JPEG GUID is kept; if none
                    // matches, null is returned.
                    result = test;
                    break;
                }

            return result;            
        }
        public static EncoderParameters GetJpegQualityParameters(long quality) {    
            EncoderParameters result = new EncoderParameters(1);
            // The quality is carried as a long under the GDI+ Quality encoder key.
            result.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, quality);                        
            return result;
        }
        public static void SaveAsJpeg(this Bitmap img, string filename, long quality) {
            ImageCodecInfo Jpeg = JpegImageFormatHelper.GetJpegCoder();
            EncoderParameters Parameter = JpegImageFormatHelper.GetJpegQualityParameters(quality);
            img.Save(filename, Jpeg, Parameter);
        }
    }
}
