using fentevex.Sysst;
using Xunit;
using static fentevex.Tests.App;

namespace fentevex.Tests
{
    public class SettingsWindowTests
    {
        [Fact]
        public void ChoosingAnHourOrMinuteRewritesTheMatchingTimeFile()
        {
            WriteData(@"lib\user\pwrtm.std.dll", "2230");
            WriteData(@"lib\user\pwrtm.std2.dll", "0600");
            WriteData(@"lib\user\pwrtm.rst.dll", "0515");
            var window = new lsnsdedit();
            Tick(window.alweditkey);
            Assert.False(window.alweditkey.Enabled);

            window.std2_hour.SelectedItem = "07";
            Assert.Equal("0700", ReadData(@"lib\user\pwrtm.std2.dll"));
            Assert.Equal("2230", ReadData(@"lib\user\pwrtm.std.dll"));
            window.std_minute.SelectedItem = "45";
            Assert.Equal("2245", ReadData(@"lib\user\pwrtm.std.dll"));
            window.rst_hour.SelectedItem = "23";
            Assert.Equal("2315", ReadData(@"lib\user\pwrtm.rst.dll"));
            Assert.Equal("0700", ReadData(@"lib\user\pwrtm.std2.dll"));
            window.Dispose();
        }
    }
}
