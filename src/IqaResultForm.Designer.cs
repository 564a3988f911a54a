#pragma warning disable 1591

namespace TMS_Sample
{
	public partial class IqaResultForm
	{
		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.stIQUnderSizeH = new System.Windows.Forms.Label();
			this.edtIQUnderSizeH = new System.Windows.Forms.TextBox();
			this.edtIQUnderSizeV = new System.Windows.Forms.TextBox();
			this.stIQUnderSizeV = new System.Windows.Forms.Label();
			this.edtIQOverSizeH = new System.Windows.Forms.TextBox();
			this.stIQOverSizeH = new System.Windows.Forms.Label();
			this.edtIQOverSizeV = new System.Windows.Forms.TextBox();
			this.stIQOverSizeV = new System.Windows.Forms.Label();
			this.edtIQMinCompressed = new System.Windows.Forms.TextBox();
			this.stIQMinCompressed = new System.Windows.Forms.Label();
			this.edtIQMaxCompressed = new System.Windows.Forms.TextBox();
			this.stIQMaxCompressed = new System.Windows.Forms.Label();
			this.edtIQFrontRearMismatchH = new System.Windows.Forms.TextBox();
			this.stIQFrontRearMismatchH = new System.Windows.Forms.Label();
			this.edtIQFrontRearMismatchV = new System.Windows.Forms.TextBox();
			this.stIQFrontRearMismatchV = new System.Windows.Forms.Label();
			this.edtIQTooLight = new System.Windows.Forms.TextBox();
			this.stIQTooLight = new System.Windows.Forms.Label();
			this.edtIQTooDark = new System.Windows.Forms.TextBox();
			this.stIQTooDark = new System.Windows.Forms.Label();
			this.edtIQHorizontalStreaks = new System.Windows.Forms.TextBox();
			this.stIQHorizontalStreaks = new System.Windows.Forms.Label();
			this.edtIQSpotNoise = new System.Windows.Forms.TextBox();
			this.stIQSpotNoise = new System.Windows.Forms.Label();
			this.edtIQOutOfFocus = new System.Windows.Forms.TextBox();
			this.stIQOutOfFocus = new System.Windows.Forms.Label();
			this.edtIQDocCornersFolded = new System.Windows.Forms.TextBox();
			this.stIQDocCornersFolded = new System.Windows.Forms.Label();
			this.edtIQDocCornersTorn = new System.Windows.Forms.TextBox();
			this.stIQDocCornersTorn = new System.Windows.Forms.Label();
			this.edtIQDocEdges = new System.Windows.Forms.TextBox();
			this.stIQDocEdges = new System.Windows.Forms.Label();
			this.edtIQFramingError = new System.Windows.Forms.TextBox();
			this.stIQFramingError = new System.Windows.Forms.Label();
			this.edtIQSkew = new System.Windows.Forms.TextBox();
			this.stIQSkew = new System.Windows.Forms.Label();
			this.edtIQCarbonStrip = new System.Windows.Forms.TextBox();
			this.stIQCarbonStrip = new System.Windows.Forms.Label();
			this.edtIQPiggyback = new System.Windows.Forms.TextBox();
			this.stIQPiggyback = new System.Windows.Forms.Label();
			this.edtIQPartialImage = new System.Windows.Forms.TextBox();
			this.stIQPartialImage = new System.Windows.Forms.Label();
			this.btnClose = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// stIQUnderSizeH
			// 
			this.stIQUnderSizeH.AutoSize = true;
			this.stIQUnderSizeH.Location = new System.Drawing.Point(8, 9);
			this.stIQUnderSizeH.Name = "stIQUnderSizeH";
			this.stIQUnderSizeH.Size = new System.Drawing.Size(172, 12);
			this.stIQUnderSizeH.TabIndex = 0;
			this.stIQUnderSizeH.Text = "1a. Below Minimum Image length";
			// 
			// edtIQUnderSizeH
			// 
			this.edtIQUnderSizeH.Location = new System.Drawing.Point(207, 6);
			this.edtIQUnderSizeH.Name = "edtIQUnderSizeH";
			this.edtIQUnderSizeH.ReadOnly = true;
			this.edtIQUnderSizeH.Size = new System.Drawing.Size(100, 19);
			this.edtIQUnderSizeH.TabIndex = 1;
			// 
			// edtIQUnderSizeV
			// 
			this.edtIQUnderSizeV.Location = new System.Drawing.Point(207, 25);
			this.edtIQUnderSizeV.Name = "edtIQUnderSizeV";
			this.edtIQUnderSizeV.ReadOnly = true;
			this.edtIQUnderSizeV.Size = new System.Drawing.Size(100, 19);
			this.edtIQUnderSizeV.TabIndex = 3;
			// 
			// stIQUnderSizeV
			// 
			this.stIQUnderSizeV.AutoSize = true;
			this.stIQUnderSizeV.Location = new System.Drawing.Point(8, 28);
			this.stIQUnderSizeV.Name = "stIQUnderSizeV";
			this.stIQUnderSizeV.Size = new System.Drawing.Size(140, 12);
			this.stIQUnderSizeV.TabIndex = 2;
			this.stIQUnderSizeV.Text = "1b. Below Minimum Height";
			// 
			// edtIQOverSizeH
			// 
			this.edtIQOverSizeH.Location = new System.Drawing.Point(207, 46);
			this.edtIQOverSizeH.Name = "edtIQOverSizeH";
			this.edtIQOverSizeH.ReadOnly = true;
			this.edtIQOverSizeH.Size = new System.Drawing.Size(100, 19);
			this.edtIQOverSizeH.TabIndex = 5;
			// 
			// stIQOverSizeH
			// 
			this.stIQOverSizeH.AutoSize = true;
			this.stIQOverSizeH.Location = new System.Drawing.Point(8, 49);
			this.stIQOverSizeH.Name = "stIQOverSizeH";
			this.stIQOverSizeH.Size = new System.Drawing.Size(187, 12);
			this.stIQOverSizeH.TabIndex = 4;
			this.stIQOverSizeH.Text = "2a. Exceeds Maximum Image length";
			// 
			// edtIQOverSizeV
			// 
			this.edtIQOverSizeV.Location = new System.Drawing.Point(207, 65);
			this.edtIQOverSizeV.Name = "edtIQOverSizeV";
			this.edtIQOverSizeV.ReadOnly = true;
			this.edtIQOverSizeV.Size = new System.Drawing.Size(100, 19);
			this.edtIQOverSizeV.TabIndex = 7;
			// 
			// stIQOverSizeV
			// 
			this.stIQOverSizeV.AutoSize = true;
			this.stIQOverSizeV.Location = new System.Drawing.Point(8, 68);
			this.stIQOverSizeV.Name = "stIQOverSizeV";
			this.stIQOverSizeV.Size = new System.Drawing.Size(161, 12);
			this.stIQOverSizeV.TabIndex = 6;
			this.stIQOverSizeV.Text = "2b. Exceeeds Maximum Height";
			// 
			// edtIQMinCompressed
			// 
			this.edtIQMinCompressed.Location = new System.Drawing.Point(207, 85);
			this.edtIQMinCompressed.Name = "edtIQMinCompressed";
			this.edtIQMinCompressed.ReadOnly = true;
			this.edtIQMinCompressed.Size = new System.Drawing.Size(100, 19);
			this.edtIQMinCompressed.TabIndex = 9;
			// 
			// stIQMinCompressed
			// 
			this.stIQMinCompressed.AutoSize = true;
			this.stIQMinCompressed.Location = new System.Drawing.Point(8, 88);
			this.stIQMinCompressed.Name = "stIQMinCompressed";
			this.stIQMinCompressed.Size = new System.Drawing.Size(102, 12);
			this.stIQMinCompressed.TabIndex = 8;
			this.stIQMinCompressed.Text = "3. Min Compressed";
			// 
			// edtIQMaxCompressed
			// 
			this.edtIQMaxCompressed.Location = new System.Drawing.Point(207, 106);
			this.edtIQMaxCompressed.Name = "edtIQMaxCompressed";
			this.edtIQMaxCompressed.ReadOnly = true;
			this.edtIQMaxCompressed.Size = new System.Drawing.Size(100, 19);
			this.edtIQMaxCompressed.TabIndex = 11;
			// 
			// stIQMaxCompressed
			// 
			this.stIQMaxCompressed.AutoSize = true;
			this.stIQMaxCompressed.Location = new System.Drawing.Point(8, 109);
			this.stIQMaxCompressed.Name = "stIQMaxCompressed";
			this.stIQMaxCompressed.Size = new System.Drawing.Size(105, 12);
			this.stIQMaxCompressed.TabIndex = 10;
			this.stIQMaxCompressed.Text = "4. Max Compressed";
			// 
			// edtIQFrontRearMismatchH
			// 
			this.edtIQFrontRearMismatchH.Location = new System.Drawing.Point(207, 127);
			this.edtIQFrontRearMismatchH.Name = "edtIQFrontRearMismatchH";
			this.edtIQFrontRearMismatchH.ReadOnly = true;
			this.edtIQFrontRearMismatchH.Size = new System.Drawing.Size(100, 19);
			this.edtIQFrontRearMismatchH.TabIndex = 13;
			// 
			// stIQFrontRearMismatchH
			// 
			this.stIQFrontRearMismatchH.AutoSize = true;
			this.stIQFrontRearMismatchH.Location = new System.Drawing.Point(8, 130);
			this.stIQFrontRearMismatchH.Name = "stIQFrontRearMismatchH";
			this.stIQFrontRearMismatchH.Size = new System.Drawing.Size(144, 12);
			this.stIQFrontRearMismatchH.TabIndex = 12;
			this.stIQFrontRearMismatchH.Text = "5a. Image Length Mismatch";
			// 
			// edtIQFrontRearMismatchV
			// 
			this.edtIQFrontRearMismatchV.Location = new System.Drawing.Point(207, 146);
			this.edtIQFrontRearMismatchV.Name = "edtIQFrontRearMismatchV";
			this.edtIQFrontRearMismatchV.ReadOnly = true;
			this.edtIQFrontRearMismatchV.Size = new System.Drawing.Size(100, 19);
			this.edtIQFrontRearMismatchV.TabIndex = 15;
			// 
			// stIQFrontRearMismatchV
			// 
			this.stIQFrontRearMismatchV.AutoSize = true;
			this.stIQFrontRearMismatchV.Location = new System.Drawing.Point(8, 149);
			this.stIQFrontRearMismatchV.Name = "stIQFrontRearMismatchV";
			this.stIQFrontRearMismatchV.Size = new System.Drawing.Size(143, 12);
			this.stIQFrontRearMismatchV.TabIndex = 14;
			this.stIQFrontRearMismatchV.Text = "5b. Image Height Mismatch";
			// 
			// edtIQTooLight
			// 
			this.edtIQTooLight.Location = new System.Drawing.Point(207, 167);
			this.edtIQTooLight.Name = "edtIQTooLight";
			this.edtIQTooLight.ReadOnly = true;
			this.edtIQTooLight.Size = new System.Drawing.Size(100, 19);
			this.edtIQTooLight.TabIndex = 17;
			// 
			// stIQTooLight
			// 
			this.stIQTooLight.AutoSize = true;
			this.stIQTooLight.Location = new System.Drawing.Point(8, 170);
			this.stIQTooLight.Name = "stIQTooLight";
			this.stIQTooLight.Size = new System.Drawing.Size(65, 12);
			this.stIQTooLight.TabIndex = 16;
			this.stIQTooLight.Text = "6. Too Light";
			// 
			// edtIQTooDark
			// 
			this.edtIQTooDark.Location = new System.Drawing.Point(207, 188);
			this.edtIQTooDark.Name = "edtIQTooDark";
			this.edtIQTooDark.ReadOnly = true;
			this.edtIQTooDark.Size = new System.Drawing.Size(100, 19);
			this.edtIQTooDark.TabIndex = 19;
			// 
			// stIQTooDark
			// 
			this.stIQTooDark.AutoSize = true;
			this.stIQTooDark.Location = new System.Drawing.Point(8, 191);
			this.stIQTooDark.Name = "stIQTooDark";
			this.stIQTooDark.Size = new System.Drawing.Size(64, 12);
			this.stIQTooDark.TabIndex = 18;
			this.stIQTooDark.Text = "7. Too Dark";
			// 
			// edtIQHorizontalStreaks
			// 
			this.edtIQHorizontalStreaks.Location = new System.Drawing.Point(207, 209);
			this.edtIQHorizontalStreaks.Name = "edtIQHorizontalStreaks";
			this.edtIQHorizontalStreaks.ReadOnly = true;
			this.edtIQHorizontalStreaks.Size = new System.Drawing.Size(100, 19);
			this.edtIQHorizontalStreaks.TabIndex = 21;
			// 
			// stIQHorizontalStreaks
			// 
			this.stIQHorizontalStreaks.AutoSize = true;
			this.stIQHorizontalStreaks.Location = new System.Drawing.Point(8, 211);
			this.stIQHorizontalStreaks.Name = "stIQHorizontalStreaks";
			this.stIQHorizontalStreaks.Size = new System.Drawing.Size(111, 12);
			this.stIQHorizontalStreaks.TabIndex = 20;
			this.stIQHorizontalStreaks.Text = "8. Horizontal Streaks";
			// 
			// edtIQSpotNoise
			// 
			this.edtIQSpotNoise.Location = new System.Drawing.Point(207, 230);
			this.edtIQSpotNoise.Name = "edtIQSpotNoise";
			this.edtIQSpotNoise.ReadOnly = true;
			this.edtIQSpotNoise.Size = new System.Drawing.Size(100, 19);
			this.edtIQSpotNoise.TabIndex = 23;
			// 
			// stIQSpotNoise
			// 
			this.stIQSpotNoise.AutoSize = true;
			this.stIQSpotNoise.Location = new System.Drawing.Point(8, 233);
			this.stIQSpotNoise.Name = "stIQSpotNoise";
			this.stIQSpotNoise.Size = new System.Drawing.Size(69, 12);
			this.stIQSpotNoise.TabIndex = 22;
			this.stIQSpotNoise.Text = "9. SpotNoise";
			// 
			// edtIQOutOfFocus
			// 
			this.edtIQOutOfFocus.Location = new System.Drawing.Point(207, 252);
			this.edtIQOutOfFocus.Name = "edtIQOutOfFocus";
			this.edtIQOutOfFocus.ReadOnly = true;
			this.edtIQOutOfFocus.Size = new System.Drawing.Size(100, 19);
			this.edtIQOutOfFocus.TabIndex = 25;
			// 
			// stIQOutOfFocus
			// 
			this.stIQOutOfFocus.AutoSize = true;
			this.stIQOutOfFocus.Location = new System.Drawing.Point(8, 255);
			this.stIQOutOfFocus.Name = "stIQOutOfFocus";
			this.stIQOutOfFocus.Size = new System.Drawing.Size(92, 12);
			this.stIQOutOfFocus.TabIndex = 24;
			this.stIQOutOfFocus.Text = "10. Out Of Focus";
			// 
			// edtIQDocCornersFolded
			// 
			this.edtIQDocCornersFolded.Location = new System.Drawing.Point(207, 273);
			this.edtIQDocCornersFolded.Name = "edtIQDocCornersFolded";
			this.edtIQDocCornersFolded.ReadOnly = true;
			this.edtIQDocCornersFolded.Size = new System.Drawing.Size(100, 19);
			this.edtIQDocCornersFolded.TabIndex = 27;
			// 
			// stIQDocCornersFolded
			// 
			this.stIQDocCornersFolded.AutoSize = true;
			this.stIQDocCornersFolded.Location = new System.Drawing.Point(8, 276);
			this.stIQDocCornersFolded.Name = "stIQDocCornersFolded";
			this.stIQDocCornersFolded.Size = new System.Drawing.Size(91, 12);
			this.stIQDocCornersFolded.TabIndex = 26;
			this.stIQDocCornersFolded.Text = "11a. Bent Corner";
			// 
			// edtIQDocCornersTorn
			// 
			this.edtIQDocCornersTorn.Location = new System.Drawing.Point(207, 292);
			this.edtIQDocCornersTorn.Name = "edtIQDocCornersTorn";
			this.edtIQDocCornersTorn.ReadOnly = true;
			this.edtIQDocCornersTorn.Size = new System.Drawing.Size(100, 19);
			this.edtIQDocCornersTorn.TabIndex = 29;
			// 
			// stIQDocCornersTorn
			// 
			this.stIQDocCornersTorn.AutoSize = true;
			this.stIQDocCornersTorn.Location = new System.Drawing.Point(8, 295);
			this.stIQDocCornersTorn.Name = "stIQDocCornersTorn";
			this.stIQDocCornersTorn.Size = new System.Drawing.Size(90, 12);
			this.stIQDocCornersTorn.TabIndex = 28;
			this.stIQDocCornersTorn.Text = "11b. Torn Corner";
			// 
			// edtIQDocEdges
			// 
			this.edtIQDocEdges.Location = new System.Drawing.Point(207, 313);
			this.edtIQDocEdges.Name = "edtIQDocEdges";
			this.edtIQDocEdges.ReadOnly = true;
			this.edtIQDocEdges.Size = new System.Drawing.Size(100, 19);
			this.edtIQDocEdges.TabIndex = 31;
			// 
			// stIQDocEdges
			// 
			this.stIQDocEdges.AutoSize = true;
			this.stIQDocEdges.Location = new System.Drawing.Point(8, 316);
			this.stIQDocEdges.Name = "stIQDocEdges";
			this.stIQDocEdges.Size = new System.Drawing.Size(78, 12);
			this.stIQDocEdges.TabIndex = 30;
			this.stIQDocEdges.Text = "12. Doc Edges";
			// 
			// edtIQFramingError
			// 
			this.edtIQFramingError.Location = new System.Drawing.Point(207, 334);
			this.edtIQFramingError.Name = "edtIQFramingError";
			this.edtIQFramingError.ReadOnly = true;
			this.edtIQFramingError.Size = new System.Drawing.Size(100, 19);
			this.edtIQFramingError.TabIndex = 33;
			// 
			// stIQFramingError
			// 
			this.stIQFramingError.AutoSize = true;
			this.stIQFramingError.Location = new System.Drawing.Point(8, 337);
			this.stIQFramingError.Name = "stIQFramingError";
			this.stIQFramingError.Size = new System.Drawing.Size(93, 12);
			this.stIQFramingError.TabIndex = 32;
			this.stIQFramingError.Text = "13. Framing Error";
			// 
			// edtIQSkew
			// 
			this.edtIQSkew.Location = new System.Drawing.Point(207, 355);
			this.edtIQSkew.Name = "edtIQSkew";
			this.edtIQSkew.ReadOnly = true;
			this.edtIQSkew.Size = new System.Drawing.Size(100, 19);
			this.edtIQSkew.TabIndex = 35;
			// 
			// stIQSkew
			// 
			this.stIQSkew.AutoSize = true;
			this.stIQSkew.Location = new System.Drawing.Point(8, 358);
			this.stIQSkew.Name = "stIQSkew";
			this.stIQSkew.Size = new System.Drawing.Size(50, 12);
			this.stIQSkew.TabIndex = 34;
			this.stIQSkew.Text = "14. Skew";
			// 
			// edtIQCarbonStrip
			// 
			this.edtIQCarbonStrip.Location = new System.Drawing.Point(207, 377);
			this.edtIQCarbonStrip.Name = "edtIQCarbonStrip";
			this.edtIQCarbonStrip.ReadOnly = true;
			this.edtIQCarbonStrip.Size = new System.Drawing.Size(100, 19);
			this.edtIQCarbonStrip.TabIndex = 37;
			// 
			// stIQCarbonStrip
			// 
			this.stIQCarbonStrip.AutoSize = true;
			this.stIQCarbonStrip.Location = new System.Drawing.Point(8, 380);
			this.stIQCarbonStrip.Name = "stIQCarbonStrip";
			this.stIQCarbonStrip.Size = new System.Drawing.Size(87, 12);
			this.stIQCarbonStrip.TabIndex = 36;
			this.stIQCarbonStrip.Text = "15. Carbon Strip";
			// 
			// edtIQPiggyback
			// 
			this.edtIQPiggyback.Location = new System.Drawing.Point(207, 398);
			this.edtIQPiggyback.Name = "edtIQPiggyback";
			this.edtIQPiggyback.ReadOnly = true;
			this.edtIQPiggyback.Size = new System.Drawing.Size(100, 19);
			this.edtIQPiggyback.TabIndex = 39;
			// 
			// stIQPiggyback
			// 
			this.stIQPiggyback.AutoSize = true;
			this.stIQPiggyback.Location = new System.Drawing.Point(8, 401);
			this.stIQPiggyback.Name = "stIQPiggyback";
			this.stIQPiggyback.Size = new System.Drawing.Size(75, 12);
			this.stIQPiggyback.TabIndex = 38;
			this.stIQPiggyback.Text = "16. Piggyback";
			// 
			// edtIQPartialImage
			// 
			this.edtIQPartialImage.Location = new System.Drawing.Point(207, 420);
			this.edtIQPartialImage.Name = "edtIQPartialImage";
			this.edtIQPartialImage.ReadOnly = true;
			this.edtIQPartialImage.Size = new System.Drawing.Size(100, 19);
			this.edtIQPartialImage.TabIndex = 41;
			// 
			// stIQPartialImage
			// 
			this.stIQPartialImage.AutoSize = true;
			this.stIQPartialImage.Location = new System.Drawing.Point(8, 423);
			this.stIQPartialImage.Name = "stIQPartialImage";
			this.stIQPartialImage.Size = new System.Drawing.Size(90, 12);
			this.stIQPartialImage.TabIndex = 40;
			this.stIQPartialImage.Text = "17. Partial Image";
			// 
			// btnClose
			// 
			this.btnClose.Location = new System.Drawing.Point(120, 443);
			this.btnClose.Name = "btnClose";
			this.btnClose.Size = new System.Drawing.Size(75, 23);
			this.btnClose.TabIndex = 42;
			this.btnClose.Text = "Close";
			this.btnClose.UseVisualStyleBackColor = true;
			this.btnClose.Click += new System.EventHandler(this.btnClose_Click);				
			// 
			// IqaResultForm
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(314, 469);
			this.Controls.Add(this.btnClose);
			this.Controls.Add(this.edtIQPartialImage);
			this.Controls.Add(this.stIQPartialImage);
			this.Controls.Add(this.edtIQPiggyback);
			this.Controls.Add(this.stIQPiggyback);
			this.Controls.Add(this.edtIQCarbonStrip);
			this.Controls.Add(this.stIQCarbonStrip);
			this.Controls.Add(this.edtIQSkew);
			this.Controls.Add(this.stIQSkew);
			this.Controls.Add(this.edtIQFramingError);
			this.Controls.Add(this.stIQFramingError);
			this.Controls.Add(this.edtIQDocEdges);
			this.Controls.Add(this.stIQDocEdges);
			this.Controls.Add(this.edtIQDocCornersTorn);
			this.Controls.Add(this.stIQDocCornersTorn);
			this.Controls.Add(this.edtIQDocCornersFolded);
			this.Controls.Add(this.stIQDocCornersFolded);
			this.Controls.Add(this.edtIQOutOfFocus);
			this.Controls.Add(this.stIQOutOfFocus);
			this.Controls.Add(this.edtIQSpotNoise);
			this.Controls.Add(this.stIQSpotNoise);
			this.Controls.Add(this.edtIQHorizontalStreaks);
			this.Controls.Add(this.stIQHorizontalStreaks);
			this.Controls.Add(this.edtIQTooDark);
			this.Controls.Add(this.stIQTooDark);
			this.Controls.Add(this.edtIQTooLight);
			this.Controls.Add(this.stIQTooLight);
			this.Controls.Add(this.edtIQFrontRearMismatchV);
			this.Controls.Add(this.stIQFrontRearMismatchV);
			this.Controls.Add(this.edtIQFrontRearMismatchH);
			this.Controls.Add(this.stIQFrontRearMismatchH);
			this.Controls.Add(this.edtIQMaxCompressed);
			this.Controls.Add(this.stIQMaxCompressed);
			this.Controls.Add(this.edtIQMinCompressed);
			this.Controls.Add(this.stIQMinCompressed);
			this.Controls.Add(this.edtIQOverSizeV);
			this.Controls.Add(this.stIQOverSizeV);
			this.Controls.Add(this.edtIQOverSizeH);
			this.Controls.Add(this.stIQOverSizeH);
			this.Controls.Add(this.edtIQUnderSizeV);
			this.Controls.Add(this.stIQUnderSizeV);
			this.Controls.Add(this.edtIQUnderSizeH);
			this.Controls.Add(this.stIQUnderSizeH);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "IqaResultForm";
			this.Text = "IqaResultDlg";
			this.Load += new System.EventHandler(this.IqaResultForm_Load);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.IqaResultForm_FormClosing);
			this.ResumeLayout(false);
			this.PerformLayout();
		}

		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.Label stIQUnderSizeH;
		private System.Windows.Forms.TextBox edtIQUnderSizeH;
		private System.Windows.Forms.TextBox edtIQUnderSizeV;
		private System.Windows.Forms.Label stIQUnderSizeV;
		private System.Windows.Forms.TextBox edtIQOverSizeH;
		private System.Windows.Forms.Label stIQOverSizeH;
		private System.Windows.Forms.TextBox edtIQOverSizeV;
		private System.Windows.Forms.Label stIQOverSizeV;
		private System.Windows.Forms.TextBox edtIQMinCompressed;
		private System.Windows.Forms.Label stIQMinCompressed;
		private System.Windows.Forms.TextBox edtIQMaxCompressed;
		private System.Windows.Forms.Label stIQMaxCompressed;
		private System.Windows.Forms.TextBox edtIQFrontRearMismatchH;
		private System.Windows.Forms.Label stIQFrontRearMismatchH;
		private System.Windows.Forms.TextBox edtIQFrontRearMismatchV;
		private System.Windows.Forms.Label stIQFrontRearMismatchV;
		private System.Windows.Forms.TextBox edtIQTooLight;
		private System.Windows.Forms.Label stIQTooLight;
		private System.Windows.Forms.TextBox edtIQTooDark;
		private System.Windows.Forms.Label stIQTooDark;
		private System.Windows.Forms.TextBox edtIQHorizontalStreaks;
		private System.Windows.Forms.Label stIQHorizontalStreaks;
		private System.Windows.Forms.TextBox edtIQSpotNoise;
		private System.Windows.Forms.Label stIQSpotNoise;
		private System.Windows.Forms.TextBox edtIQOutOfFocus;
		private System.Windows.Forms.Label stIQOutOfFocus;
		private System.Windows.Forms.TextBox edtIQDocCornersFolded;
		private System.Windows.Forms.Label stIQDocCornersFolded;
		private System.Windows.Forms.TextBox edtIQDocCornersTorn;
		private System.Windows.Forms.Label stIQDocCornersTorn;
		private System.Windows.Forms.TextBox edtIQDocEdges;
		private System.Windows.Forms.Label stIQDocEdges;
		private System.Windows.Forms.TextBox edtIQFramingError;
		private System.Windows.Forms.Label stIQFramingError;
		private System.Windows.Forms.TextBox edtIQSkew;
		private System.Windows.Forms.Label stIQSkew;
		private System.Windows.Forms.TextBox edtIQCarbonStrip;
		private System.Windows.Forms.Label stIQCarbonStrip;
		private System.Windows.Forms.TextBox edtIQPiggyback;
		private System.Windows.Forms.Label stIQPiggyback;
		private System.Windows.Forms.TextBox edtIQPartialImage;
		private System.Windows.Forms.Label stIQPartialImage;
		private System.Windows.Forms.Button btnClose;
	}
}
