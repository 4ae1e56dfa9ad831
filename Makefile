# Builds the stand-in native library and the solution; runs the tests and the programs.
STUB = stubs/libpac_i8088W.so
MONO = FONTCONFIG_FILE=$(CURDIR)/fonts.conf LD_LIBRARY_PATH=$(CURDIR)/stubs mono
OUT = bin/Debug/net48

.PHONY: all test run-vb run-cs run-cs-full example
all: $(STUB)
	@dotnet build i8088W.sln -nologo -v q

$(STUB): stubs/pac_i8088W.c
	gcc -Wall -O2 -shared -fPIC -o $@ $< -lm

test: all
	LD_LIBRARY_PATH=$(CURDIR)/stubs xvfb-run -a dotnet test i8088W.sln --no-build

run-vb: all
	$(MONO) 001_i8088WvbDemoFullVersion/src/$(OUT)/i8088WvbDemoFullVersion.exe

run-cs: all
	$(MONO) 003_i8088WcsDemo/src/i8088W_csDemo/$(OUT)/i8088W_csDemo.exe

run-cs-full: all
	$(MONO) 004_i8088WcsDemoFullVersion/src/$(OUT)/i8088W_csDemo_FullVersion.exe

example: all
	@$(MONO) 003_i8088WcsDemo/src/XPAC_IO.Example/$(OUT)/XPAC_IO.Example.exe $(ARGS)
