# Builds the stand-ins in stubs/, tests both parts and starts the program with the stand-ins.
STUBS := $(CURDIR)/stubs/bin
APP := $(CURDIR)/CoinListener/src/bin/Debug/net48
# kernel32 is preloaded (Mono maps it to the process itself); inpout32 is found on the library path.
WITH_STUBS := LD_PRELOAD=$(STUBS)/libkernel32.so LD_LIBRARY_PATH=$(STUBS)

stubs: $(STUBS)/libkernel32.so $(STUBS)/libinpout32.so

$(STUBS)/lib%.so: stubs/%.c
	mkdir -p $(STUBS)
	gcc -shared -fPIC -O2 -Wall -o $@ $<

test: stubs
	$(WITH_STUBS) xvfb-run -a dotnet test cctalk/tests
	$(WITH_STUBS) xvfb-run -a dotnet test CoinListener/tests

run: stubs
	dotnet build CoinListener/src
	dotnet build stubs/cctalk -o $(APP)
	cd $(APP) && $(WITH_STUBS) mono CoinListener.exe $(ARGS)

.PHONY: stubs test run
