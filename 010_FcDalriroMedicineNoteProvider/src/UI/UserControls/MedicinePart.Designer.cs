namespace FcDalriroMedicineNoteProvider.UI.UserControls
{
    partial class MedicinePart
    {
        /// <summary> 
        /// 必要なデザイナー変数です。
        /// </summary>
        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.Panel namePanel;
        private System.Windows.Forms.Label nameLabel;
        private System.Windows.Forms.Panel dosagePanel;
        private System.Windows.Forms.Label dosageLabel;
        private System.Windows.Forms.Panel supplementPanel;
        private System.Windows.Forms.Label supplementLabel;
        private System.Windows.Forms.Panel attentionPanel;
        private System.Windows.Forms.Label attentionLabel;

        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// 使用されているリソースすべてをクリーンアップします。
        /// </summary>
        /// <param name="disposing">マネージ リソースが破棄される場合 true、破棄されない場合は false です。</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region コンポーネント デザイナーで生成されたコード

        /// <summary> 
        /// デザイナー サポートに必要なメソッドです。このメソッドの内容を 
        /// コード エディターで変更しないでください。
        /// </summary>
        private void InitializeComponent()
        {
            this.button1 = new System.Windows.Forms.Button();
            this.namePanel = new System.Windows.Forms.Panel();
            this.nameLabel = new System.Windows.Forms.Label();
            this.dosagePanel = new System.Windows.Forms.Panel();
            this.dosageLabel = new System.Windows.Forms.Label();
            this.supplementPanel = new System.Windows.Forms.Panel();
            this.supplementLabel = new System.Windows.Forms.Label();
            this.attentionPanel = new System.Windows.Forms.Panel();
            this.attentionLabel = new System.Windows.Forms.Label();
            this.namePanel.SuspendLayout();
            this.dosagePanel.SuspendLayout();
            this.supplementPanel.SuspendLayout();
            this.attentionPanel.SuspendLayout();
            this.SuspendLayout();
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(462, -2);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(48, 39);
            this.button1.TabIndex = 2;
            this.button1.Text = "詳細";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // namePanel
            // 
            this.namePanel.BackColor = System.Drawing.Color.White;
            this.namePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.namePanel.Controls.Add(this.nameLabel);
            this.namePanel.Location = new System.Drawing.Point(0, -1);
            this.namePanel.Name = "namePanel";
            this.namePanel.Size = new System.Drawing.Size(242, 19);
            this.namePanel.TabIndex = 5;
            // 
            // nameLabel
            // 
            this.nameLabel.AutoSize = true;
            this.nameLabel.Location = new System.Drawing.Point(0, 2);
            this.nameLabel.Name = "nameLabel";
            this.nameLabel.Size = new System.Drawing.Size(53, 12);
            this.nameLabel.TabIndex = 0;
            this.nameLabel.Text = "薬剤名称";
            // 
            // dosagePanel
            // 
            this.dosagePanel.BackColor = System.Drawing.Color.White;
            this.dosagePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.dosagePanel.Controls.Add(this.dosageLabel);
            this.dosagePanel.Location = new System.Drawing.Point(241, -1);
            this.dosagePanel.Name = "dosagePanel";
            this.dosagePanel.Size = new System.Drawing.Size(124, 19);
            this.dosagePanel.TabIndex = 6;
            // 
            // dosageLabel
            // 
            this.dosageLabel.AutoSize = true;
            this.dosageLabel.Location = new System.Drawing.Point(0, 2);
            this.dosageLabel.Name = "dosageLabel";
            this.dosageLabel.Size = new System.Drawing.Size(71, 12);
            this.dosageLabel.TabIndex = 0;
            this.dosageLabel.Text = "用量・単位名";
            // 
            // supplementPanel
            // 
            this.supplementPanel.BackColor = System.Drawing.Color.White;
            this.supplementPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.supplementPanel.Controls.Add(this.supplementLabel);
            this.supplementPanel.Location = new System.Drawing.Point(364, -1);
            this.supplementPanel.Name = "supplementPanel";
            this.supplementPanel.Size = new System.Drawing.Size(100, 19);
            this.supplementPanel.TabIndex = 7;
            // 
            // supplementLabel
            // 
            this.supplementLabel.AutoSize = true;
            this.supplementLabel.Location = new System.Drawing.Point(0, 2);
            this.supplementLabel.Name = "supplementLabel";
            this.supplementLabel.Size = new System.Drawing.Size(53, 12);
            this.supplementLabel.TabIndex = 0;
            this.supplementLabel.Text = "薬品補足";
            // 
            // attentionPanel
            // 
            this.attentionPanel.BackColor = System.Drawing.Color.White;
            this.attentionPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.attentionPanel.Controls.Add(this.attentionLabel);
            this.attentionPanel.Location = new System.Drawing.Point(0, 17);
            this.attentionPanel.Name = "attentionPanel";
            this.attentionPanel.Size = new System.Drawing.Size(464, 19);
            this.attentionPanel.TabIndex = 8;
            // 
            // attentionLabel
            // 
            this.attentionLabel.AutoSize = true;
            this.attentionLabel.Location = new System.Drawing.Point(0, 2);
            this.attentionLabel.Name = "attentionLabel";
            this.attentionLabel.Size = new System.Drawing.Size(77, 12);
            this.attentionLabel.TabIndex = 0;
            this.attentionLabel.Text = "処方服用注意";
            // 
            // MedicinePart
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.attentionPanel);
            this.Controls.Add(this.supplementPanel);
            this.Controls.Add(this.dosagePanel);
            this.Controls.Add(this.namePanel);
            this.Controls.Add(this.button1);
            this.Name = "MedicinePart";
            this.Size = new System.Drawing.Size(509, 36);
            this.namePanel.ResumeLayout(false);
            this.namePanel.PerformLayout();
            this.dosagePanel.ResumeLayout(false);
            this.dosagePanel.PerformLayout();
            this.supplementPanel.ResumeLayout(false);
            this.supplementPanel.PerformLayout();
            this.attentionPanel.ResumeLayout(false);
            this.attentionPanel.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion
    }
}
