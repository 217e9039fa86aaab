# Builds both programs into out/ beside the stand-ins of stubs/, runs the tests, starts the programs.
OUT := out
T1 := 001_WELLARELT100/tests/bin
T2 := 002_part/tests/bin
RUN := env PATH="$(CURDIR)/stubs:$$PATH" MONO_IOMAP=all $(if $(DISPLAY),,xvfb-run -a -s "-screen 0 1280x1024x24")

# the stand-ins in folder $(1): the device libraries, schtasks where the code calls it, the IR remote's software
define stand_ins
	for n in HVTT100 HVTBT200 USB_IR_Library; do gcc -shared -fPIC -o $(1)/$$n.dll stubs/devices.c; done
	mkdir -p '$(1)/C:/Windows/system32'
	cp stubs/schtasks '$(1)/C:/Windows/system32/schtasks.exe'
	ln -sf 'C:/Windows/system32/schtasks.exe' '$(1)/C:\Windows\system32\schtasks.exe'
	cp stubs/USB赤外線リモコンアドバンス用.exe $(1)/
endef

all:
	dotnet build 002_part/src -o $(OUT)
	dotnet build 001_WELLARELT100/src -o $(OUT)
	$(call stand_ins,$(OUT))

test: all
	dotnet build 001_WELLARELT100/tests -o $(T1)
	$(call stand_ins,$(T1))
	cd $(T1) && $(RUN) mono xunit.console.exe WELLARELT100.Tests.dll -noshadow -noappdomain -xml results.xml
	dotnet build 002_part/tests -o $(T2)
	cd $(T2) && $(RUN) mono xunit.console.exe 録画テスト.Tests.dll -noshadow -noappdomain -xml results.xml
	@cat $(T1)/results.xml $(T2)/results.xml | grep -o '<assembly [^>]*' | grep -o 'passed="[0-9]*" failed="[0-9]*"' | awk -F'"' '{p+=$$2; f+=$$4} END {print p " passed, " f " failed"}'

run: all
	cd $(OUT) && $(RUN) mono WELLARELT100.exe

run-test: all
	cd $(OUT) && $(RUN) mono 録画テスト.exe

.PHONY: all test run run-test
