/*
 * Shows the outcome of each image quality check from a CIqaResult in a fixed, read-only text box,
 * as "Not Tested.", "Pass." or "Not Pass.". The Load handler sets the label texts and builds the
 * DisplayIqaResult delegate. Callers on any thread invoke that delegate, and DisplayIqaResultImpl
 * moves the work onto the UI thread before writing the 21 boxes. UpdateControls separately greys
 * out the rows whose tests are switched off in a CIqaParam. Closing by the user or by the Close
 * button only hides the form, so the same instance and its delegate stay usable for later results.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using com.epson.bank.driver;

namespace TMS_Sample
{
    /// <summary>
    /// IQA処理結果ダイアログ
    /// </summary>
    public partial class IqaResultForm : Form
    {
        /// <summary>
        /// IQA結果表示デリゲート
        /// </summary>
        /// <param name="objIqaResult">IQA結果クラス</param>
        public delegate void DisplayIqaResultType(CIqaResult objIqaResult);
        /// <summary>
        /// Stays null until the Load handler assigns it, so the form must have been shown, which
        /// raises Load, before anyone invokes it; DisplayIqaResultImpl also relies on it to post
        /// itself back to the UI thread.
        /// </summary>
        public DisplayIqaResultType DisplayIqaResult = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public IqaResultForm()
        {
            // Creates every label and text box and wires the Load, FormClosing and Close click
            // handlers, so it must run before any other member touches a control.
            InitializeComponent();
        }

        /// <summary>
        /// オープン
        /// </summary>
        private void IqaResultForm_Load(object sender, EventArgs e)
        {
            // リソースを読込む
            LoadResourceString();

            // デリゲート生成
            DisplayIqaResult = new DisplayIqaResultType(DisplayIqaResultImpl);
       }

        /// <summary>
        /// ラベルの文字列を読込ます
        /// </summary>
        public void LoadResourceString()
        {
            // Runs on every Load and overwrites whatever the designer set, so the texts here are
            // the ones users see; the numbering matches the section comments in UpdateControls.
            btnClose.Text = "Close";

            stIQUnderSizeH.Text = "1a. Below Minimum Image length";
            stIQUnderSizeV.Text = "1b. Below Minimum Height";
            stIQOverSizeH.Text = "2a. Exceeds Maximum Image length";
            stIQOverSizeV.Text = "2b. Exceeeds Maximum Height";
            stIQMinCompressed.Text = "3. Min Compressed";
            stIQMaxCompressed.Text = "4. Max Compressed";
            stIQFrontRearMismatchH.Text = "5a. Image Length Mismatch";
            stIQFrontRearMismatchV.Text = "5b. Image Height Mismatch";
            stIQTooLight.Text = "6. Too Light";
            stIQTooDark.Text = "7. Too Dark";
            stIQHorizontalStreaks.Text = "8. Horizontal Streaks";
            stIQSpotNoise.Text = "9. SpotNoise";
            stIQOutOfFocus.Text = "10. Out Of Focus";
            stIQDocCornersFolded.Text = "11a. Bent Corner";
            stIQDocCornersTorn.Text = "11b. Torn Corner";
            stIQDocEdges.Text = "12. Doc Edges";
            stIQFramingError.Text = "13. Framing Error";
            stIQSkew.Text = "14. Skew";
            stIQCarbonStrip.Text = "15. Carbon Strip";
            stIQPiggyback.Text = "16. Piggyback";
            stIQPartialImage.Text = "17. Partial Image";
        }

        /// <summary>
        /// IQA結果を表示します
        /// BeginInvokeで呼び出さないとTime Out例外が発生する。
        /// BeginInvokeで画面更新方の方にメッセージを送って表示する形にします。
        /// </summary>
        /// <param name="objIqaResult">CIqaResultクラス</param>
        public void DisplayIqaResultImpl(CIqaResult objIqaResult)
        {
            // A call from a worker thread has InvokeRequired true. BeginInvoke queues the same
            // method on the UI thread and returns at once without waiting, so the caller is not
            // blocked while the screen updates. The queued call comes back in here with
            // InvokeRequired false and takes the path below.
            if (InvokeRequired)
            {
                // BeginInvokeで画面更新方の方にメッセージを送って表示する形にします。
                BeginInvoke(DisplayIqaResult, objIqaResult);
                // Returning here keeps the worker thread off the controls; the boxes are filled
                // later, so they may still show old values when the caller regains control.
                return;
            }

            // A null result leaves every box with its previous text.
            if (null == objIqaResult)
            {
                return;
            }

            // Each call is independent and only sets Text, so the order does not matter; boxes
            // that UpdateControls disabled are still filled, and disabling only changes how the
            // row looks.
            SetIqaResult(objIqaResult.GetUnderSizeH(), ref edtIQUnderSizeH);
            SetIqaResult(objIqaResult.GetUnderSizeV(), ref edtIQUnderSizeV);
            SetIqaResult(objIqaResult.GetOverSizeH(), ref edtIQOverSizeH);
            SetIqaResult(objIqaResult.GetOverSizeV(), ref edtIQOverSizeV);
            SetIqaResult(objIqaResult.GetMinCompressed(), ref edtIQMinCompressed);
            SetIqaResult(objIqaResult.GetMaxCompressed(), ref edtIQMaxCompressed);
            SetIqaResult(objIqaResult.GetFrontRearImageMismatchH(), ref edtIQFrontRearMismatchH);
            SetIqaResult(objIqaResult.GetFrontRearImageMismatchV(), ref edtIQFrontRearMismatchV);
            SetIqaResult(objIqaResult.GetImageTooLight(), ref edtIQTooLight);
            SetIqaResult(objIqaResult.GetImageTooDark(), ref edtIQTooDark);
            SetIqaResult(objIqaResult.GetHorizontalStreaksPresent(), ref edtIQHorizontalStreaks);
            SetIqaResult(objIqaResult.GetSpotNosise(), ref edtIQSpotNoise);
            SetIqaResult(objIqaResult.GetOutOfFocus(), ref edtIQOutOfFocus);
            SetIqaResult(objIqaResult.GetFoldedCorner(), ref edtIQDocCornersFolded);
            SetIqaResult(objIqaResult.GetTornCorner(), ref edtIQDocCornersTorn);
            // The Doc Edges row shows the folded or torn edge result.
            SetIqaResult(objIqaResult.GetFoldedTornEdge(), ref edtIQDocEdges);
            SetIqaResult(objIqaResult.GetFramingError(), ref edtIQFramingError);
            SetIqaResult(objIqaResult.GetExcessiveSkew(), ref edtIQSkew);
            SetIqaResult(objIqaResult.GetCarbonStripDetection(), ref edtIQCarbonStrip);
            SetIqaResult(objIqaResult.GetPiggyback(), ref edtIQPiggyback);
            SetIqaResult(objIqaResult.GetPartialImage(), ref edtIQPartialImage);
         }

        /// <summary>
        /// IQA結果の値をテキストボックスに表示します
        /// </summary>
        /// <param name="eIqaResult">IQA結果の値</param>
        /// <param name="edtControl">テキストボックス</param>
        private void SetIqaResult(MfIqaResultValue eIqaResult, ref TextBox edtControl)
        {
            // The box is passed by ref but only read and its Text set; the check skips a control
            // that was never created.
            if (null == edtControl)
            {
                return;
            }

            // For example, MV_BOOL_OKAY writes "Pass." and MV_BOOL_NOT_OKAY writes "Not Pass.";
            // any other value returns without writing, so the box keeps the text from the previous
            // result.
            switch (eIqaResult)
            {
                case MfIqaResultValue.MV_BOOL_NOT_TESTED:
                    edtControl.Text = "Not Tested.";
                    break;
                case MfIqaResultValue.MV_BOOL_OKAY:
                    edtControl.Text = "Pass.";
                    break;
                case MfIqaResultValue.MV_BOOL_NOT_OKAY:
                    edtControl.Text = "Not Pass.";
                    break;
                default:
                    return;
            }
        }

        /// <summary>
        /// コントロール表示更新
        /// </summary>
        /// <param name="cIqaParam">コントロール更新のIQA処理パラメータ情報を</param>
        public void UpdateControls(CIqaParam cIqaParam)
        {
            // 1a. Below Minimum Image length
            // 1b. Below Minimum Height
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetUnderSize())
            {
                // Enabled is set on both the label and the box so the whole row greys together;
                // this method has no InvokeRequired check, so it has to be called on the UI
                // thread. One flag, GetUnderSize, drives both the length and height rows.
                stIQUnderSizeH.Enabled = true;
                stIQUnderSizeV.Enabled = true;
                edtIQUnderSizeH.Enabled = true;
                edtIQUnderSizeV.Enabled = true;
            }
            else
            {
                // Any value other than MI_ENABLE counts as off and disables the row; the same rule
                // holds for every section below.
                stIQUnderSizeH.Enabled = false;
                stIQUnderSizeV.Enabled = false;
                edtIQUnderSizeH.Enabled = false;
                edtIQUnderSizeV.Enabled = false;
            }

            // 2a. Exceeds Maximum Image length
            // 2b. Exceeeds Maximum Height
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetOverSize())
            {
                // One flag, GetOverSize, drives both the length and height rows.
                stIQOverSizeH.Enabled = true;
                stIQOverSizeV.Enabled = true;
                edtIQOverSizeH.Enabled = true;
                edtIQOverSizeV.Enabled = true;
            }
            else
            {
                stIQOverSizeH.Enabled = false;
                stIQOverSizeV.Enabled = false;
                edtIQOverSizeH.Enabled = false;
                edtIQOverSizeV.Enabled = false;
            }

            // 3. Min Compressed
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetMinCompressed())
            {
                stIQMinCompressed.Enabled = true;
                edtIQMinCompressed.Enabled = true;
            }
            else
            {
                stIQMinCompressed.Enabled = false;
                edtIQMinCompressed.Enabled = false;
            }

            // 4. Max Compressed
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetMaxCompressed())
            {
                stIQMaxCompressed.Enabled = true;
                edtIQMaxCompressed.Enabled = true;
            }
            else
            {
                stIQMaxCompressed.Enabled = false;
                edtIQMaxCompressed.Enabled = false;
            }

            // 5a. Image Length Mismatch
            // 5b. Image Height Mismatch
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetFrontRearImageMismatch())
            {
                // One flag, GetFrontRearImageMismatch, drives both the length and height rows,
                // even though their results come from separate getters.
                stIQFrontRearMismatchH.Enabled = true;
                stIQFrontRearMismatchV.Enabled = true;
                edtIQFrontRearMismatchH.Enabled = true;
                edtIQFrontRearMismatchV.Enabled = true;
            }
            else
            {
                stIQFrontRearMismatchH.Enabled = false;
                stIQFrontRearMismatchV.Enabled = false;
                edtIQFrontRearMismatchH.Enabled = false;
                edtIQFrontRearMismatchV.Enabled = false;
            }

            // 6. Too Light
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetImageTooLight())
            {
                stIQTooLight.Enabled = true;
                edtIQTooLight.Enabled = true;
            }
            else
            {
                stIQTooLight.Enabled = false;
                edtIQTooLight.Enabled = false;
            }

            // 7. Too Dark
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetImageTooDark())
            {
                stIQTooDark.Enabled = true;
                edtIQTooDark.Enabled = true;
            }
            else
            {
                stIQTooDark.Enabled = false;
                edtIQTooDark.Enabled = false;
            }

            // 8. Horizontal Streaks
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetHorizontalStreaksPresent())
            {
                stIQHorizontalStreaks.Enabled = true;
                edtIQHorizontalStreaks.Enabled = true;
            }
            else
            {
                stIQHorizontalStreaks.Enabled = false;
                edtIQHorizontalStreaks.Enabled = false;
            }

            // 9. SpotNoise
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetSpotNoise())
            {
                stIQSpotNoise.Enabled = true;
                edtIQSpotNoise.Enabled = true;
            }
            else
            {
                stIQSpotNoise.Enabled = false;
                edtIQSpotNoise.Enabled = false;
            }

            // 10. Out Of Focus
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetOutOfFocus())
            {
                stIQOutOfFocus.Enabled = true;
                edtIQOutOfFocus.Enabled = true;
            }
            else
            {
                stIQOutOfFocus.Enabled = false;
                edtIQOutOfFocus.Enabled = false;
            }

            // 11a. Bent Corner
            // 11b. Torn Corner
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetFoldedTornCorner())
            {
                // One flag, GetFoldedTornCorner, drives both the bent and torn rows, even though
                // their results come from GetFoldedCorner and GetTornCorner separately.
                stIQDocCornersFolded.Enabled = true;
                stIQDocCornersTorn.Enabled = true;
                edtIQDocCornersFolded.Enabled = true;
                edtIQDocCornersTorn.Enabled = true;
            }
            else
            {
                stIQDocCornersFolded.Enabled = false;
                stIQDocCornersTorn.Enabled = false;
                edtIQDocCornersFolded.Enabled = false;
                edtIQDocCornersTorn.Enabled = false;
            }

            // 12. Doc Edges
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetFoldedTornEdge())
            {
                // The Doc Edges row follows GetFoldedTornEdge, the same name used for its result.
                stIQDocEdges.Enabled = true;
                edtIQDocEdges.Enabled = true;
            }
            else
            {
                stIQDocEdges.Enabled = false;
                edtIQDocEdges.Enabled = false;
            }

            // 13. Framing Error
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetFramingError())
            {
                stIQFramingError.Enabled = true;
                edtIQFramingError.Enabled = true;
            }
            else
            {
                stIQFramingError.Enabled = false;
                edtIQFramingError.Enabled = false;
            }

            // 14. Skew
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetExcessiveSkew())
            {
                stIQSkew.Enabled = true;
                edtIQSkew.Enabled = true;
            }
            else
            {
                stIQSkew.Enabled = false;
                edtIQSkew.Enabled = false;
            }

            // 15. Carbon Strip
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetCarbonStripDetection())
            {
                stIQCarbonStrip.Enabled = true;
                edtIQCarbonStrip.Enabled = true;
            }
            else
            {
                stIQCarbonStrip.Enabled = false;
                edtIQCarbonStrip.Enabled = false;
            }

            // 16. Piggyback
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetPiggyback())
            {
                stIQPiggyback.Enabled = true;
                edtIQPiggyback.Enabled = true;
            }
            else
            {
                stIQPiggyback.Enabled = false;
                edtIQPiggyback.Enabled = false;
            }

            // 17. Partial Image
            if (MfIqaTest.MI_ENABLE == cIqaParam.GetPartialImage())
            {
                stIQPartialImage.Enabled = true;
                edtIQPartialImage.Enabled = true;
            }
            else
            {
                stIQPartialImage.Enabled = false;
                edtIQPartialImage.Enabled = false;
            }
        }

        /// <summary>
        /// [Close]イベント処理
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            // Hiding keeps the form and its window handle alive, so results can still be posted to
            // it, and showing it again does not raise Load a second time.
            this.Hide();
        }

        /// <summary>
        /// FormClosing処理
        /// </summary>
        private void IqaResultForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            // UserClose時はクローズ処理をキャンセルしHideに置き換える
            if (e.CloseReason == CloseReason.UserClosing)
            {
                // UserClosing covers the title bar close button and similar user actions;
                // cancelling keeps the instance alive the same way the Close button does. Closes
                // for other reasons, such as the application exiting, are not cancelled.
                this.Hide();
                e.Cancel = true;
            }
        }
    }
}
