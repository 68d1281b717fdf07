using System.Collections.Generic;
using SeltaLor.ViewModels;
using Xunit;

namespace CsTests
{
    public class ValidatableViewModelTests
    {
        public class Model
        {
            public bool Flag { get; set; }
            public int Count { get; set; }
            public string Name { get; set; }
            public long Size { get; set; }
        }

        private class ModelViewModel : ValidatableViewModelBase<Model>
        {
            public ModelViewModel(Model model) : base(model) { }
            public bool Flag { get { return Model.Flag; } set { SetAndRaisePropertyChanged(value); } }
            public int Count { get { return Model.Count; } set { SetAndRaisePropertyChanged(value); } }
            public string Name { get { return Model.Name; } set { SetAndRaisePropertyChanged(value); } }
            public long Size { get { return Model.Size; } set { SetAndRaisePropertyChanged(value); } }
        }

        [Fact]
        public void SetAndRaisePropertyChanged_ListenerReadsNewModelValue()
        {
            var viewModel = new ModelViewModel(new Model());
            var seen = new List<string>();
            viewModel.PropertyChanged += (s, e) => seen.Add(e.PropertyName + "=" + typeof(ModelViewModel).GetProperty(e.PropertyName).GetValue(viewModel));

            viewModel.Flag = true;
            viewModel.Count = 3;
            viewModel.Name = "山田";
            viewModel.Size = 5;
            viewModel.Count = 3;

            Assert.Equal(new[] { "Flag=True", "Count=3", "Name=山田", "Size=5" }, seen);
        }
    }
}
