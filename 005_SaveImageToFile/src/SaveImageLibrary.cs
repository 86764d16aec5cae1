/*
 * Writes the image shown in a WinForms PictureBox to a file, in a format chosen by a short type
 * string. SaveImageToFileByType checks the mode, the control and the file name. It then maps the
 * type string to a GDI+ ImageFormat and MIME type, and saves non-JPEG formats directly. For JPEG
 * it may rewrite the file at rising quality until its size on disk reaches a target in kilobytes,
 * finding the encoder through GetEncoderInfo by MIME type.
 */
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace SaveImageToFile
{
    public class SaveImageLibrary
    {
        public SaveImageLibrary()
        {
        }
        //***********The picture saves in a regulation named file. ************************
        //変数
        // ProcMode			 = 
        //	0		予定サイズ以上ならば保存
        //  1		ファイルサイズを固定する場合
        // PictureBox			= Image画像Get
        // SaveFname			= FileName
        // SaveType				= FileType
        // SaveSize				= 画像サイズ　Unit=Kb
        //------------------------------------------------------------------
        public static bool SaveImageToFileByType(
            int ProcMode,
            PictureBox PictureBox,
            string SaveFname, string SaveType, int SaveSize)
        {
            // Starts true, so the method reports success on every path that saves without a size
            // decision: the non-JPEG branch, and a size loop that ends without reaching the
            // target.
            bool blnSaved = true;

            if (ProcMode != 0 && ProcMode != 1)
            {
                return false;
            }

            if (PictureBox == null)
            {
                return false;
            }

            if (SaveFname.Length <= 0)
            {
                return false;
            }

            System.Drawing.Imaging.ImageFormat imalFormat;
            string strMineType;

            // Matching is case-sensitive, so "JPG" or "Png" falls to default and returns false
            // before any file is written.
            switch (SaveType)
            {
                case "bmp":
                    imalFormat = System.Drawing.Imaging.ImageFormat.Bmp;
                    strMineType = "image/bmp";
                    break;
                case "gif":
                    imalFormat = System.Drawing.Imaging.ImageFormat.Gif;
                    strMineType = "image/gif";
                    break;
                case "jpg":
                case "jpeg":
                    imalFormat = System.Drawing.Imaging.ImageFormat.Jpeg;
                    strMineType = "image/jpeg";
                    break;
                case "png":
                    imalFormat = System.Drawing.Imaging.ImageFormat.Png;
                    strMineType = "image/png";
                    break;
                case "tif":
                case "tiff":
                    imalFormat = System.Drawing.Imaging.ImageFormat.Tiff;
                    strMineType = "image/tiff";
                    break;
                default:
                    return false;
            }

            // This second switch chooses how to save; the MIME type set by the first switch is
            // used only for the JPEG encoder lookup.
            switch (SaveType)
            {
                case "bmp":
                case "gif":
                case "png":
                case "tif":
                case "tiff":
                    // Non-JPEG formats ignore ProcMode and SaveSize and are saved with the
                    // encoder's default settings.
                    PictureBox.Image.Save(SaveFname, imalFormat);
                    break;
                case "jpg":
                case "jpeg":
                    Bitmap bmp = new Bitmap(PictureBox.Image);   //保存する画像ファイル
                    EncoderParameters encPs = new EncoderParameters(1);   //エンコーダのパラメータ
                    int quality;
                    //保存先と保存時の画像画質
                    if (SaveSize > 0)   //保存時の画像サイズが設定されている場合
                    {
                        // Each pass overwrites the same file and reads its length again, so
                        // quality climbs from 30 until the file first reaches SaveSize KB. For
                        // example, SaveSize 50 stops at the first quality that gives at least
                        // 51200 bytes.
                        for (quality = 30; quality < 100; quality++)
                        {
                            encPs.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (long)quality);
                            bmp.Save(SaveFname, GetEncoderInfo(strMineType), encPs);
                            //現在のファイルサイズを取得
                            FileInfo fileInf = new FileInfo(SaveFname);
                            if (fileInf.Length >= SaveSize * 1024)
                            {
                                // Mode 0 accepts any file at or above the target and keeps the
                                // output written at that quality.
                                if (ProcMode == 0)
                                {
                                    blnSaved = true;
                                    break;
                                }
                                else if (ProcMode == 1)
                                {
                                    // Exact-size band: accepted only when the file lies within
                                    // SaveSize*0.005 KB of SaveSize*1024 bytes, so for 100 KB the
                                    // band is 102400 ± 512 bytes.
                                    if (fileInf.Length <= SaveSize * 1024 + (SaveSize * 0.005 * 1024) &&
                                       fileInf.Length >= SaveSize * 1024 - (SaveSize * 0.005 * 1024))
                                    {
                                        blnSaved = true;
                                        break;
                                    }
                                    else
                                        blnSaved = false;
                                    // Mode 1 never tries another quality: the first file at or
                                    // over the target is either inside the band or rejected.
                                    break;
                                }
                                break;
                            }
                        }
                        // A rejected mode 1 file is deleted, so no file of the wrong size is left
                        // at SaveFname; in mode 0 blnSaved is never false here.
                        if (!blnSaved)
                        {
                            if (ProcMode == 0)
                            {
                                blnSaved = true;
                            }
                            else
                            {
                                File.Delete(SaveFname);
                            }
                        }
                    }   //if (SaveSize > 0)
                    else
                    {   //保存時の画像サイズが設定されていない場合
                        // Without a target size, the JPEG is written once at a fixed quality of
                        // 90.
                        quality = 90;
                        encPs.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (long)quality);
                        bmp.Save(SaveFname, GetEncoderInfo(strMineType), encPs);
                    }
                    break;
            }
            return blnSaved;
        }
        /// <summary>
        /// Scans the installed GDI+ encoders for an exact MIME type match and returns null when
        /// none matches.
        /// </summary>
        private static ImageCodecInfo GetEncoderInfo(string mineType)
        {
            ImageCodecInfo[] ice = ImageCodecInfo.GetImageEncoders();
            foreach (ImageCodecInfo ici in ice)
            {
                if (ici.MimeType == mineType)
                {
                    return ici;
                }
            }
            return null;
        }
    }
}
